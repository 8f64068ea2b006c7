Imports Sydadex.Sql


''' <summary>
''' Read-only identifiers, all strings; only implementers supply them.
''' </summary>
Public Interface IDevice

    ''' <summary>
    ''' DeviceGuid and DeviceId are separate members, so code needing one identifier must choose
    ''' which to read.
    ''' </summary>
    ReadOnly Property DeviceGuid As String

    ReadOnly Property DeviceId As String

    ReadOnly Property SystemDriveSerialNumber As String

    ReadOnly Property MotherboardSerialNumber As String

    ''' <summary>
    ''' A sequence, so a device may report several MAC addresses or none.
    ''' </summary>
    ReadOnly Property MACAddress As IEnumerable(Of String)
    ReadOnly Property ComputerName As String
    ''' <summary>
    ''' Keyboard and OperatingSystem are the only members here with setters, so callers can replace
    ''' them after the device is created.
    ''' </summary>
    Property Keyboard As IKeyboard
    Property OperatingSystem As IOperatingSystem
    ReadOnly Property RunningProcessorArchitecture As Architectures
    ReadOnly Property DataAccessUtilities As IDataAccessUtilities
    ReadOnly Property CurrentWebRequest As ICurrentWebRequest
    ReadOnly Property SystemUserRepository As IUserGroup
End Interface
