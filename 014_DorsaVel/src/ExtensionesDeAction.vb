' Runs an action under the WPF wait cursor, then puts back the earlier override cursor even when
' the action throws.
Imports System.Runtime.CompilerServices

Public Module ExtensionesDeAction
    <Extension>
    Public Sub InvokeConWaitCursor(action As Action(Of Object), parameter As Object)
        InvokeConWaitCursor(Sub() action(parameter))
    End Sub
    <Extension>
    Public Sub InvokeConWaitCursor(action As Action)
        ' Saved so that nested calls put back the outer wait cursor rather than clearing it.
        Dim previousCursor = Windows.Input.Mouse.OverrideCursor
        Windows.Input.Mouse.OverrideCursor = Windows.Input.Cursors.Wait
        Try
            action.Invoke()
        Finally
            Windows.Input.Mouse.OverrideCursor = previousCursor
        End Try
    End Sub

End Module
