Imports System.Runtime.InteropServices
Imports System.Windows.Interop

''' <summary>Window chrome changes that WPF itself does not offer.</summary>
Public Module WindowHelper

    Private Const GWL_EXSTYLE As Integer = -20
    Private Const WS_EX_DLGMODALFRAME As Integer = &H1
    Private Const SWP_NOSIZE As Integer = &H1, SWP_NOMOVE As Integer = &H2, SWP_NOZORDER As Integer = &H4, SWP_FRAMECHANGED As Integer = &H20

    <DllImport("user32.dll")>
    Private Function GetWindowLong(hwnd As IntPtr, index As Integer) As Integer
    End Function

    <DllImport("user32.dll")>
    Private Function SetWindowLong(hwnd As IntPtr, index As Integer, newStyle As Integer) As Integer
    End Function

    <DllImport("user32.dll")>
    Private Function SetWindowPos(hwnd As IntPtr, hwndInsertAfter As IntPtr, x As Integer, y As Integer, width As Integer, height As Integer, flags As Integer) As Boolean
    End Function

    ''' <summary>Takes the icon out of the window's title bar (a dialog frame has none).</summary>
    Public Sub RemoveIcon(window As Window)
        ' EnsureHandle creates the native window if it does not exist yet, so this can run before
        ' the window is shown.
        Dim hwnd = New WindowInteropHelper(window).EnsureHandle()
        ' The dialog-frame flag is ORed into the current extended style, which keeps the flags
        ' that are already set.
        SetWindowLong(hwnd, GWL_EXSTYLE, GetWindowLong(hwnd, GWL_EXSTYLE) Or WS_EX_DLGMODALFRAME)
        ' The window keeps its position, size and z-order, so the zero arguments are ignored.
        ' SWP_FRAMECHANGED makes the frame redraw so the new style shows at once.
        SetWindowPos(hwnd, IntPtr.Zero, 0, 0, 0, 0, SWP_NOMOVE Or SWP_NOSIZE Or SWP_NOZORDER Or SWP_FRAMECHANGED)
    End Sub

End Module
