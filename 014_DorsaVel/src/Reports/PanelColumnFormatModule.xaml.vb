' Column property page for the display format. The constructor copies the column's Format, edits
' are held in the Format property, and SaveChanges writes that reference back to the column.
' CanSaveChanges always returns True, so this page never blocks saving.
Imports ValmeZo

Namespace Reports

    Public Class PanelColumnFormatModule
        Inherits PanelColumnModuleBase

        Private _LinkedView As VistasPropiedadesColumna = VistasPropiedadesColumna.Format
        Private _Format As IFormat

        Private ReadOnly Column As QueryColumn

        Public Overrides ReadOnly Property LinkedView As VistasPropiedadesColumna
            Get
                Return _LinkedView
            End Get
        End Property

        Public Property Format As IFormat
            Get
                Return _Format
            End Get
            Set(value As IFormat)
                _Format = value
            End Set
        End Property

        Sub New(col As QueryColumn)

            InitializeComponent()

            Me.Column = col
            Me.Format = col.Format

        End Sub

        Public Overrides Sub SaveChanges()
            ' There is no validation here; whatever Format holds, including Nothing, replaces the
            ' column's value.
            Column.Format = Format
        End Sub

        Public Overrides Function CanSaveChanges() As Boolean
            Return True
        End Function

    End Class

End Namespace
