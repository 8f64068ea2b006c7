' Supplies machine identifiers through the DeviceId library. DeviceId builds a composite id from
' the machine name and the system drive serial number. It times that work as a session labelled
' with the device identification literal. The two serial-number properties each read one component
' and pass it through GetOnce under a fixed key.
Imports ValmeZo
Imports Sydadex.Sql
Imports DeviceId

Public Class DeviceImplementation
    Implements IDevice

    ReadOnly Property DeviceId As String Implements IDevice.DeviceId
        Get
            ' The session is opened before the id is built and stopped after it, so the measured
            ' span covers only the builder.
            Dim session = SessionInformation.Add(Language.Literals.DeviceIdentification)
            ' The resulting string depends on both components, so it changes if the machine is
            ' renamed or the system drive is replaced.
            Dim id = New Global.DeviceId.DeviceIdBuilder() _
            .AddMachineName() _
            .AddSystemDriveSerialNumber() _
            .ToString()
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
            Return CStr(GetOnce(Function() New Global.DeviceId.Components.SystemDriveSerialNumberDeviceIdComponent().GetValue(), "SystemDriveSerialNumber"))
        End Get
    End Property

    ReadOnly Property MotherboardSerialNumber As String Implements IDevice.MotherboardSerialNumber
        Get
            ' Reads the SerialNumber field of the WMI Win32_BaseBoard class.
            Return CStr(GetOnce(Function() New Global.DeviceId.Components.WmiDeviceIdComponent("MotherboardSerialNumber", "Win32_BaseBoard", "SerialNumber").GetValue(), "MotherboardSerialNumber"))
        End Get
    End Property
End Class
