' A modal input dialog on a Krypton form. The shared Show method builds an instance, fills the
' caption, prompt, default text and Krypton's OK/Cancel labels, shows it and disposes it. It
' returns the typed text only when the result is OK.
Imports System
Imports System.Windows.Forms

Namespace Comun
Partial Class BingoInputBox
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Public Shared Function Show(ByVal prompt As String, ByVal caption As String, ByVal defaultResponse As String) As String
        Using InputForm As BingoInputBox = New BingoInputBox
            InputForm.Text = caption
            InputForm.lblMensaje.Text = prompt
            InputForm.txtRespuesta.Text = defaultResponse
            InputForm.btnOK.Text = ComponentFactory.Krypton.Toolkit.KryptonManager.Strings.OK
            InputForm.btnCancel.Text = ComponentFactory.Krypton.Toolkit.KryptonManager.Strings.Cancel
            If InputForm.ShowDialog = DialogResult.OK Then
                Return InputForm.txtRespuesta.Text
            Else
                ' Cancel, Escape and closing the window all end up here, so the caller cannot tell
                ' them apart from OK with an empty box.
                Return ""
            End If
        End Using
    End Function

    Private Sub BingoInputBox_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
End Class
End Namespace
