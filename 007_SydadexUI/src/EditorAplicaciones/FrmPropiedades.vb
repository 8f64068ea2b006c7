' Shows one object in a PropertyGrid and clears the grid when that object goes away. Setting
' SelectedObject watches a Control for Disposed and VisibleChanged, or a ClaseBase for
' AntesDeEliminarElemento. Any of these events sets the selection back to Nothing.
Imports Sydadex.BI.Core


Namespace EditorAplicaciones
Friend Class FrmPropiedades

    Public Sub New()
        Me.Dock = DockStyle.Fill
        InitializeComponent()
    End Sub

#Region "Propiedades"
    ''' <summary>
    ''' Información en la última consulta de las propiedades
    ''' de la base.
    ''' </summary>
    ''' <remarks></remarks>
    Dim WithEvents base As BI.Core.ClaseBase
    Dim WithEvents x As Control

    Private Sub x_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles x.Disposed
        SelectedObject = Nothing
    End Sub


    Private Sub x_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles x.VisibleChanged
        SelectedObject = Nothing
    End Sub

    Private Sub base_AntesDeEliminarElemento(Elemento As ClaseBase, args As SydadexAntesEventArgs) Handles base.AntesDeEliminarElemento
        SelectedObject = Nothing
    End Sub


    Public Property SelectedObject As Object
        Get
            Return PropertyGrid1.SelectedObject
        End Get
        Set(value As Object)
            ' Both WithEvents fields are cleared first, so events from the object shown before no
            ' longer reach this grid.
            x = Nothing
            base = Nothing
            If value IsNot Nothing Then
                ' IsSubclassOf is False for the exact Control or ClaseBase type itself, so such an
                ' object is shown but not watched.
                If value.GetType.IsSubclassOf(GetType(Control)) Then
                    x = value
                ElseIf value.GetType.IsSubclassOf(GetType(ClaseBase)) Then
                    base = value
                End If
            End If
            PropertyGrid1.SelectedObject = value
        End Set
    End Property
#End Region

End Class
End Namespace
