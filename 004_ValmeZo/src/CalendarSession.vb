''' <summary>
''' Holds entity records for calendar events and the session they belong to. Each CalendarEvent
''' links back to its CalendarSession through Session. CalendarSession.Current builds one shared
''' session per process on its first call and returns that same instance on every later call.
''' </summary>
Public Class CalendarEvent
    Inherits Entity
    Implements ICalendarEvent

    Public Property EventId As Integer Implements ICalendarEvent.EventId
    Public Property Name As String Implements ICalendarEvent.Name
    Public Property StartDate As Date Implements ICalendarEvent.StartDate
    ''' <summary>
    ''' A Nothing end date lets an event be stored before it has finished.
    ''' </summary>
    Public Property EndDate As Date? Implements ICalendarEvent.EndDate
    Public Property Message As String Implements ICalendarEvent.Message
    Public Property IsError As Boolean Implements ICalendarEvent.IsError
    Public Property ErrorMessage As String Implements ICalendarEvent.ErrorMessage
    Public Property Session As CalendarSession Implements ICalendarEvent.Session
End Class

Public Class CalendarSession
    Inherits Entity
    Implements ICalendarSession

    Public Shared Function Current() As CalendarSession
        ' Creation happens only when no instance is held yet. CreationDate is therefore the time
        ' of the first call, not the time the application started.
        If _Current Is Nothing Then
            _Current = New CalendarSession With {
                    .SessionGuid = Sydadex.Sql.Maths.SessionGuid(),
                    .CreationDate = DateTime.Now,
                    .ApplicationVersion = EntryAssembly.VersionDisplayString,
                    .ApplicationName = Sydadex.Sql.ExtensionesDeEnum.DescriptionAttribute(EntryAssembly.Product),
                    .UserDevice = UserDeviceEntity.Current(),
                    .Licence = LicenceConfiguration.Licence
                    }
        End If
        Return _Current
    End Function

    ''' <summary>
    ''' The field is Shared, so every caller in the process sees the instance built by the first
    ''' call to Current.
    ''' </summary>
    Private Shared _Current As CalendarSession

    Public Property SessionGuid As String Implements ICalendarSession.SessionGuid
    Public Property CreationDate As Date Implements ICalendarSession.CreationDate
    Public Property ApplicationName As String Implements ICalendarSession.ApplicationName
    Public Property ApplicationVersion As String Implements ICalendarSession.ApplicationVersion
    Public Property UserDevice As UserDeviceEntity Implements ICalendarSession.UserDevice
    Public Property Licence As Licence Implements ICalendarSession.Licence

End Class
