' Times nested operations so that each LogStopWatch accumulates only its own time: entering a
' scope pauses the watch beneath it on the stack, and leaving resumes it. Start and Eval wrap a
' delegate or an expression evaluation in that push and pop pair, with the pop in a Finally so the
' stack unwinds even when an exception is thrown.
Imports Sydadex.Sql

Class StopWatches
    Public ReadOnly Property Stack As New Stack(Of LogStopWatch)
    Private Sub Push(ByVal sw As LogStopWatch)
        sw.Count += 1
        If Not Me.Stack.IsEmpty Then Me.Stack.Peek.Stop()
        Me.Stack.Push(sw)
        sw.Start()
    End Sub
    Private Sub Pop(ByVal sw As LogStopWatch)
        sw.Stop()
        Me.Stack.Pop()
        If Not Me.Stack.IsEmpty Then Me.Stack.Peek.Start()
    End Sub
    Public Function [Start](Of T)(ByVal sw As LogStopWatch, ByVal action As Func(Of T)) As T
        Try
            Me.Push(sw)
            Return action.Invoke()
        Finally
            Me.Pop(sw)
        End Try
    End Function
    Public Function [Eval](Of T)(ByVal sw As LogStopWatch, ByVal expr As Sql.IExpression, ByVal engine As EngineContext) As T
        Try
            Me.Push(sw)
            Return expr.Evaluate(Of T)(engine)
        Finally
            Me.Pop(sw)
        End Try
    End Function
End Class
Public Class LogStopWatch
    Inherits Stopwatch
    Public Sub New()
    End Sub
    Public Property Count As Integer = 0
End Class
