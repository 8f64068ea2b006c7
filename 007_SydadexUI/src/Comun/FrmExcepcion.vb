' Shows a modal error dialog for an exception. From it the user can close it, open the support web
' page, save pending changes through the repository, or copy a full exception report to the
' clipboard. The two shared entry points each build, show and dispose the form, and differ only in
' whether the extra lblUltimaOpcion label is shown. The private constructor stores the exception
' and repository in fields that the click handlers later read.
Imports System.Text
Imports Sydadex.BI.Repositorio
Imports Sydadex.BI
Imports Sydadex.UI.Repositorio

Namespace Comun
Public Class FrmExcepcion
    Private Excepcion As Exception, Repo As Repo
    Public Shared Sub Mostrar(r As Repo, ex As Exception)
        Using F As New FrmExcepcion(r, ex, False)
            F.ShowDialog()
        End Using
    End Sub
    Public Shared Sub MostrarUltimaOpcion(r As Repo, ex As Exception)
        Using F As New FrmExcepcion(r, ex, True)
            F.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Private, so the form can only be created through Mostrar or MostrarUltimaOpcion.
    ''' </summary>
    Private Sub New(r As Repo, ex As Exception, ultimaOpcion As Boolean)
        InitializeComponent()
        Excepcion = ex
        Repo = r
        PictureBox1.Image = SystemIcons.Error.ToBitmap

        ' Saving needs a repository, so when r is Nothing the save button stays disabled.
        btnGuardarCambios.Enabled = Repo IsNot Nothing
        lblUltimaOpcion.Visible = ultimaOpcion
        ' When the extra label is hidden, the form shrinks by its height so no empty gap remains.
        If Not ultimaOpcion Then Me.Height -= lblUltimaOpcion.Height
    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start(My.Resources.WebSoporte)
    End Sub

    Private Sub btnGuardarCambios_Click(sender As Object, e As EventArgs) Handles btnGuardarCambios.Click
        If Repo IsNot Nothing Then
            Try
                DirectCast(Repo.UI, UIRepo).GuardarCambios()
                ' Disabled only after a successful save, so a failed save can be retried.
                btnGuardarCambios.Enabled = False
                Box.MensajeInfo("Se han guardado todos los cambios.")
            Catch ex As Exception
                Dim m As New StringBuilder

                m.AppendLine("No se han podido guardar todos los cambios. Lamentamos las molestías ocasionadas.")
                m.AppendLine()
                m.AppendLine(ex.Message)

                Box.MensajeCritico(m.ToString)
            End Try
        End If
    End Sub

    Private Sub lnkCopiarError_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkCopiarError.LinkClicked
        Dim ex As Exception = Excepcion
        Dim m As New StringBuilder

        ' Walks the InnerException chain, outermost first, writing type, message and stack trace
        ' for each level.
        While ex IsNot Nothing
            m.AppendLine("Excepción: " & ex.GetType.ToString)
            m.AppendLine("Mensaje: " & ex.Message)
            m.AppendLine()
            m.AppendLine(ex.StackTrace)
            m.AppendLine()

            ex = ex.InnerException
        End While

        ' The assembly version is appended once, after every exception in the chain.
        m.AppendLine("Versión: " & Me.GetType.Assembly.GetName.Version.ToString)

        ' If the clipboard can't be written, the error is shown and the method returns without the
        ' confirmation.
        Try
            My.Computer.Clipboard.SetText(m.ToString)
        Catch exc As Exception
            Box.MensajeExclamativo(exc.Message)
            Return
        End Try

        Dim mensaje As New StringBuilder

        mensaje.AppendLine("Descripción del error copiada en el portapapeles.")

        ' Holding Ctrl while clicking also shows the copied report inside the confirmation
        ' message.
        If My.Computer.Keyboard.CtrlKeyDown Then
            mensaje.AppendLine()
            mensaje.AppendLine(My.Computer.Clipboard.GetText)
        End If

        Box.MensajeInfo(mensaje.ToString)
    End Sub
End Class
End Namespace
