''' <summary>
''' The queue of telemetry events (sessions, actions, jobs). It hands them to the
''' IAmazonCalendarQueue implementation that the program loads, found by reflection; a program
''' that loads none sends nothing.
''' </summary>
Public MustInherit Class CalendarQueue
    Implements IStatic

    Private Sub New()
    End Sub

    Private Shared ReadOnly Queue As New Lazy(Of IAmazonCalendarQueue)(AddressOf CreateQueue)

    Private Shared Function CreateQueue() As IAmazonCalendarQueue
        Try
            Return DirectCast(GetType(IAmazonCalendarQueue).Create(Nothing), IAmazonCalendarQueue)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Shared Sub TryEnqueue(obj As Object)
        Queue.Value?.TryEnqueue(obj)
    End Sub
End Class
