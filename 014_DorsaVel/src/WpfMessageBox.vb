' Adapts IMessageBox to DorsaVelMessajeBox. Message runs on the application dispatcher when one
' exists, otherwise on the calling thread. Question shows its dialog on the calling thread. Both
' switch the override cursor to an arrow while the dialog is open, then put back whatever cursor
' was set before, such as the wait cursor from a running command.
Option Strict On
Option Explicit On
Option Infer On

Imports System.Windows
Imports System.Windows.Input
Imports System.Windows.MessageBoxResult

Imports ValmeZo

''' <summary>Implements <see cref="IMessageBox"/></summary>
Public Class WpfMessageBox : Implements IMessageBox

    Const MessageTitle As String = "Sydadex"

    Private Sub Message(msg As Common.Message) Implements IMessageBox.Message
        Dim CurrentDispatcher = Application.Current?.Dispatcher

        If CurrentDispatcher IsNot Nothing Then
            CurrentDispatcher.Invoke(Sub() ShowMessageBox(msg))
        Else
            ShowMessageBox(msg)
        End If
    End Sub

    Private Sub ShowMessageBox(msg As Common.Message)

        ' The previous cursor is saved so it can be restored after the dialog closes, leaving an
        ' enclosing operation's cursor intact.
        Dim CurrentOverrideCursor = Mouse.OverrideCursor
        Mouse.OverrideCursor = Cursors.Arrow

        DorsaVelMessajeBox.Show(msg)
        Mouse.OverrideCursor = CurrentOverrideCursor
    End Sub

    Private Function Question(msg As Common.Message) As QuestionResult Implements IMessageBox.Question

        Dim CurrentOverrideCursor = Mouse.OverrideCursor
        Mouse.OverrideCursor = Cursors.Arrow

        ' Unlike Message, this call is not marshalled to a dispatcher.
        Dim AskResult = DorsaVelMessajeBox.AskQuestion(msg)

        Mouse.OverrideCursor = CurrentOverrideCursor

        ' Cancel maps to Cancel, and Yes or OK map to Yes. Every other result maps to No.
        Select Case AskResult
            Case Cancel : Return QuestionResult.Cancel
            Case Yes, OK : Return QuestionResult.Yes
            Case Else : Return QuestionResult.No
        End Select

    End Function

End Class
