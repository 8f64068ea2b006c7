Imports System.Reflection
Imports Xunit.Sdk

<Assembly: LocalCalendarQueue>

''' <summary>
''' Jobs put their telemetry events on the calendar queue (DralaZa.AmazonCalendarQueue). Before each
''' test its setting points at this machine, so no test sends events out.
''' </summary>
<AttributeUsage(AttributeTargets.Assembly)>
Public Class LocalCalendarQueueAttribute
    Inherits BeforeAfterTestAttribute

    Public Overrides Sub Before(methodUnderTest As MethodInfo)
        DralaZa.AmazonCalendarQueue.CalendarQueueUrl = New Uri("http://localhost/Calendar")
    End Sub
End Class
