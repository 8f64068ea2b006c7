''' <summary>
''' Identifies a session by a Guid string, with creation date, application name and version,
''' UserDevice and Licence.
''' </summary>
Public Interface ICalendarSession
    Property SessionGuid As String
    Property CreationDate As Date
    Property ApplicationName As String
    Property ApplicationVersion As String
    Property UserDevice As UserDeviceEntity
    Property Licence As Licence
End Interface
