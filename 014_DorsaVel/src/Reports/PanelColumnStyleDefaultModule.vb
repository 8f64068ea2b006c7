' Column property page for appearance: background colour, font properties and whether a cell
' double-click opens a modal window. The page takes its Style from a resource dictionary entry
' keyed by its own type. The constructor copies the column's values, converting the colour to a
' media Color. SaveChanges writes them back, converting the colour to a named colour and storing
' an empty font as Nothing.
Imports System.Windows
Imports System.Windows.Media
Imports ValmeZo
Imports Sydadex.Sql

Namespace Reports

    Public Class PanelColumnStyleDefaultModule
        Inherits PanelColumnModuleBase

        Private _LinkedView As VistasPropiedadesColumna = VistasPropiedadesColumna.ColumnFormat

        Protected ReadOnly Column As QueryColumn

        Public Sub New(col As QueryColumn)

            Dim dic As New ResourceDictionary With {
                .Source = New Uri("pack://application:,,,/DorsaVel;component/EditorConsulta/Paneles/PanelColumn/PanelColumnStyleDefaultModuleStyles.xaml",
                                   UriKind.Absolute)
            }
            ' The dictionary entry is looked up by this class's type as the key.
            MyBase.Style = CType(dic(GetType(PanelColumnStyleDefaultModule)), Style)

            Column = col
            ' A column with no background colour leaves BackgroundColor as Nothing.
            BackgroundColor = col.BackgroundColor?.ToMediaColor
            If col.FontProperties Is Nothing Then
                ' A column without font settings gets a fresh, empty FontProperties to edit. If it
                ' is still empty at save time, the column gets Nothing again.
                FontProperties = New FontProperties
            Else
                ' Editing works on the result of SydadexClone, which is written back to the column
                ' only in SaveChanges.
                FontProperties = CType(col.FontProperties.SydadexClone(), FontProperties)
            End If
            OpenModalWindowOnCellDoubleClick = col.OpenModalWindowOnCellDoubleClick
        End Sub

        Public Overrides ReadOnly Property LinkedView As VistasPropiedadesColumna
            Get
                Return _LinkedView
            End Get
        End Property

        Public Property BackgroundColor As Color?
        Public Property FontProperties As FontProperties

        Public Property OpenModalWindowOnCellDoubleClick As Boolean

        Public Overrides Sub SaveChanges()
            ' Nothing clears the column's colour; otherwise the media colour is converted to a
            ' named colour.
            Column.BackgroundColor = If(BackgroundColor Is Nothing, Nothing, BackgroundColor.Value.ToNamedColor)
            Column.OpenModalWindowOnCellDoubleClick = OpenModalWindowOnCellDoubleClick
            ' An empty set of font properties is stored as Nothing, not as an empty object.
            If FontProperties.IsEmpty Then
                Column.FontProperties = Nothing
            Else
                Column.FontProperties = FontProperties
            End If
        End Sub

        Public Overrides Function CanSaveChanges() As Boolean
            Return True
        End Function
    End Class

End Namespace
