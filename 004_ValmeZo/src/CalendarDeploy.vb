''' <summary>
''' Entity row recording one deployment with its code, timestamp, application version and deploy
''' hash, which CalendarDatabase reads back to check the data model.
''' </summary>
Public Class CalendarDeploy
    Inherits Entity
    Implements ICalendarDeploy

    Public Property DeployCode As Integer Implements ICalendarDeploy.DeployCode
    Public Property [Date] As DateTime Implements ICalendarDeploy.Date
    Public Property Version As String Implements ICalendarDeploy.Version
    Public Property DeployHash As String Implements ICalendarDeploy.DeployHash

End Class
