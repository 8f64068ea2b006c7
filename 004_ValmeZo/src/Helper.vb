Imports System.Threading

Public MustInherit Class Helper
    Implements IStatic

    Private Sub New()
    End Sub

    ''' <summary>
    ''' Stores the value in the variable and returns it, for use inside an expression.
    ''' </summary>
    Public Shared Function SetAndReturn(Of T)(ByRef variable As T, value As T) As T
        variable = value
        Return value
    End Function

    ''' <summary>
    ''' Runs the action on a background thread, which does not keep the process alive.
    ''' </summary>
    Public Shared Sub RunInBackground(action As Action)
        Dim thread As New Thread(Sub() action()) With {.IsBackground = True}
        thread.Start()
    End Sub
End Class
