' Status-bar item that shows the shared task pool's state as an image: red while the pool is busy,
' green otherwise. It is redrawn on each TareasCambiadas event. Double-clicking opens the task
' view, or the audit view if Ctrl is held.
Imports Sydadex.UI.Comun

Namespace Repositorio
    Class ucTareas
        Inherits ToolStripStatusLabel
        Dim Repo As Sydadex.BI.Repositorio.Repo
        WithEvents Tareas As TareasPoolCollection
        Public Sub New(r As Sydadex.BI.Repositorio.Repo)

            Repo = r
            Tareas = UIRepo.TareasPool
            ImageScaling = ToolStripItemImageScaling.None
            Text = ""
            DisplayStyle = ToolStripItemDisplayStyle.Image
            DoubleClickEnabled = True
            ActualizarImagen()

        End Sub
        Sub ActualizarImagen()
            If Tareas.EstaOcupado Then
                Image = My.Resources.IcoRojo
            Else
                Image = My.Resources.IcoVerde
            End If
        End Sub

        Sub EstadoCambiado() Handles Tareas.TareasCambiadas
            ActualizarImagen()


        End Sub
        Protected Overrides Sub Dispose(disposing As Boolean)
            ' Clearing the WithEvents field detaches EstadoCambiado from the shared pool, so a
            ' disposed item is no longer updated.
            If disposing Then Tareas = Nothing
            MyBase.Dispose(disposing)
        End Sub
        Sub AbrirFormulario(sender As Object, e As EventArgs) Handles Me.DoubleClick
            Dim U = DirectCast(Repo.UI, UIRepo)
            If My.Computer.Keyboard.CtrlKeyDown Then U.MostrarInfoAuditoria Else U.MostrarInfoTareas(Tareas)
        End Sub
    End Class
End Namespace
