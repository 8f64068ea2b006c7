''' <summary>
''' Identifies a user's device by code and Guid string, with username, domain, OSFullName and
''' computer name.
''' </summary>
Public Interface IUserDeviceEntity
    Property UserDeviceCode As Integer
    Property DeviceGuid As String
    Property Username As String
    Property Domain As String
    Property OSFullName As String
    Property ComputerName As String
End Interface
