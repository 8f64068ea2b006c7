Imports Sydadex.Sql


''' <summary>
''' Read-only identifiers, all strings; only implementers supply them.
''' </summary>
Public Interface IDevice

    ReadOnly Property DeviceGuid As String

    ReadOnly Property DeviceId As String

    ReadOnly Property SystemDriveSerialNumber As String

    ReadOnly Property MotherboardSerialNumber As String

End Interface
