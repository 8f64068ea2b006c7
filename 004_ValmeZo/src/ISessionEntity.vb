''' <summary>
''' Describes a session with the same fields as ICalendarSession and adds AddAction for attaching a
''' SessionActionEntity.
''' </summary>
Public Interface ISessionEntity
    Property SessionGuid As String
    Property CreationDate As Date
    Property ApplicationName As String
    Property ApplicationVersion As String
    Property UserDevice As UserDeviceEntity
    Property Licence As Licence
    Sub AddAction(ByVal action As SessionActionEntity)
End Interface
