''' <summary>
''' Base tree node with a closed-folder icon that refuses drops.
''' </summary>
Public MustInherit Class NodoCarpeta
    Inherits Nodo
    Sub New()
        Me.Icono = Recursos.BitmapImage("/Resources/img/16x16/folder_closed.png")
        Dropable = False
    End Sub
End Class
