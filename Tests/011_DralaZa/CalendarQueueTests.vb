Imports Sydadex.Sql
Imports ValmeZo
Imports Xunit

Public Class CalendarQueueTests

    <Fact>
    Public Sub ProcessCalendar_TakesTheEventThatAJobQueues()
        Dim job As New JobAction With {.Name = "Nightly", .BackupEnabled = False}
        Call New EngineContext().Execute(job)
        ' The message a job puts on the calendar queue, as the queue carries it.
        Dim message = CoreModule.SydadexSerialize(New EventEntity(job) With {.Session = SessionEntity.Current}).SydadexDeserialize(Of Object)

        Assert.NotNull(New DralaZa.ProcessCalendarAction().GetProcessMethod(message))
    End Sub

End Class
