Imports Sydadex.BI.Consultas
Imports Sydadex.UI.Comun

Namespace EditorAplicaciones
''' <summary>Calcula el cubo en memoria de un catálogo mostrando una ventana de espera; los errores se muestran al usuario.</summary>
Friend Class FrmCalcularCubo
    Inherits Form

    Private ReadOnly Catalogo As BI.Catalogos.Catalogo

    Public Sub New(ByVal miCatalogo As BI.Catalogos.Catalogo)
        ' The dialog is built entirely in code; with no control box, the user cannot close it
        ' while the cube is being calculated.
        If miCatalogo Is Nothing Then Throw New ArgumentNullException("miCatalogo")
        Catalogo = miCatalogo
        Text = "Sydadex Classic"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        ControlBox = False
        Size = New Size(360, 100)
        Controls.Add(New Label With {.Text = "Calculando el cubo " & miCatalogo.Nombre & "...", .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter})
    End Sub

    Public Sub Ejecutar()
        Dim tarea As New TareaCubo(Catalogo)
        ' Show and Refresh paint the window before the blocking call, because no messages are
        ' pumped while the task runs on this thread.
        Show()
        Refresh()
        Cursor.Current = Cursors.WaitCursor
        Try
            tarea.Ejecutar(Nothing)
        Finally
            Cursor.Current = Cursors.Default
            Close()
        End Try
        ' Failures are read from the task after the window has closed, so the error message is not
        ' left behind the wait window.
        If tarea.Excepcion IsNot Nothing Then Box.MensajeCritico("Error al calcular el cubo " & Catalogo.Nombre, tarea.Excepcion)
    End Sub
End Class
End Namespace
