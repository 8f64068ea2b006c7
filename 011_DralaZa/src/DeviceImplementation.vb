Imports ValmeZo
Imports Sydadex.Sql
Imports DeviceId

Public Class DeviceImplementation
    Implements IDevice

    ''' <summary>
    ''' Rebuilt on every read, unlike the serial-number properties, which go through GetOnce.
    ''' </summary>
    ReadOnly Property DeviceId As String Implements IDevice.DeviceId
        Get
            Dim session = SessionInformation.Add(Language.Literals.DeviceIdentification)
            ' The id combines machine name and system drive serial, so renaming the machine or
            ' changing the system drive gives a different id.
            Dim id = New Global.DeviceId.DeviceIdBuilder() _
            .AddMachineName() _
            .AddComponent("SystemDriveSerialNumber", New Global.DeviceId.Components.DeviceIdComponent(Function() SystemDriveSerialNumber)) _
            .ToString()
            ' The session entry is closed before returning so that it covers only the id build.
            session.Stop()
            Return id
        End Get
    End Property

    ReadOnly Property DeviceGuid As String Implements IDevice.DeviceGuid
        Get
            Return DeviceId.Guid
        End Get
    End Property

    ReadOnly Property SystemDriveSerialNumber As String Implements IDevice.SystemDriveSerialNumber
        Get
            Return CStr(GetOnce(Function() Wmi("Win32_LogicalDisk WHERE DeviceID='" & IO.Path.GetPathRoot(Environment.SystemDirectory).TrimEnd("\"c) & "'", "VolumeSerialNumber"), "SystemDriveSerialNumber"))
        End Get
    End Property

    ReadOnly Property MotherboardSerialNumber As String Implements IDevice.MotherboardSerialNumber
        Get
            ' The serial is read through WMI from Win32_BaseBoard.SerialNumber, so it relies on
            ' WMI being available.
            Return CStr(GetOnce(Function() Wmi("Win32_BaseBoard", "SerialNumber"), "MotherboardSerialNumber"))
        End Get
    End Property

    ' DeviceId 6 reads no drive or board serials (that moved to a Windows package); WMI gives them.
    Private Shared Function Wmi(classAndFilter As String, propertyName As String) As String
        Using searcher As New Management.ManagementObjectSearcher($"SELECT {propertyName} FROM {classAndFilter}")
            Return String.Join(",", From o In searcher.Get().Cast(Of Management.ManagementObject)() Select CStr(o(propertyName)))
        End Using
    End Function
End Class
