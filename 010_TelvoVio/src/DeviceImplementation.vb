Imports System.Runtime.InteropServices
Imports DeviceId
Imports DeviceId.Components
Imports ValmeZo
Imports Sydadex.Sql

''' <summary>
''' Interface sobre la máquina de la que disponemos
''' </summary>
Public Class DeviceImplementation
    Implements IDevice

    ''' <summary>
    ''' Identificador único de la plataforma sobre la que se ejecuta actualmente el programa
    ''' </summary>
    ''' <returns></returns>
    Public ReadOnly Property DeviceId As String Implements IDevice.DeviceId
        Get
            Return Me.GetOnce(Function()
                                  Dim sessionItem = Sydadex.Sql.SessionInformation.Add(Language.Literals.DeviceIdentification)
                                  ' Without WMI (Mono), the drive's serial reads as Nothing and the machine name makes the id.
                                  Dim id As String = New DeviceIdBuilder().AddMachineName().AddComponent("SystemDriveSerialNumber", New DeviceIdComponent(Function() [Try](Function() SystemDriveSerialNumber, Nothing))).ToString()
                                  sessionItem.Stop()
                                  Return id
                              End Function, "DeviceId")
        End Get
    End Property

    ''' <summary>
    ''' Guid formado a partir del numero de identificación de la plataforma
    ''' </summary>
    ''' <returns></returns>
    Public ReadOnly Property DeviceGuid As String Implements IDevice.DeviceGuid
        Get
            Return Me.GetOnce(Function() DeviceId.Guid, "DeviceGuid")
        End Get
    End Property

    Public ReadOnly Property SystemDriveSerialNumber As String Implements IDevice.SystemDriveSerialNumber
        Get
            Return Me.GetOnce(Function() Wmi("Win32_LogicalDisk WHERE DeviceID='" & IO.Path.GetPathRoot(Environment.SystemDirectory).TrimEnd("\"c) & "'", "VolumeSerialNumber"), "SystemDriveSerialNumber")
        End Get
    End Property

    ''' <summary>
    ''' http://stackoverflow.com/questions/11068541/wmi-error-when-using-win32-networkadapterconfiguration
    ''' </summary>
    ''' <returns></returns>
    Public ReadOnly Property MACAddress As IEnumerable(Of String) Implements IDevice.MACAddress
        Get
            Return Me.GetOnce(Function() Wmi("Win32_NetworkAdapterConfiguration WHERE MACAddress IS NOT NULL", "MACAddress").Split(","), "MACAddress")
        End Get
    End Property

    Public ReadOnly Property MotherboardSerialNumber As String Implements IDevice.MotherboardSerialNumber
        Get
            Return Me.GetOnce(Function() Wmi("Win32_BaseBoard", "SerialNumber"), "MotherboardSerialNumber")
        End Get
    End Property


    ''' <summary>
    ''' Nombre de la maquina en red
    ''' </summary>
    ''' <returns></returns>
    Public ReadOnly Property ComputerName As String Implements IDevice.ComputerName
        Get
            Return My.Computer.Name
        End Get
    End Property
    ''' <summary>
    ''' Periferico del sistema. Dispositivo por el que se envia informacion al sistema
    ''' </summary>
    ''' <returns></returns>
    Public Property Keyboard As IKeyboard = New KeyboardImplementation Implements IDevice.Keyboard
    ''' <summary>
    ''' Tipo de sistema operativo sobre la que se aloja la aplicación
    ''' </summary>
    ''' <returns></returns>
    Public Property OperatingSystem As IOperatingSystem = New OperatingSystem Implements IDevice.OperatingSystem

    ''' <summary>
    ''' Arquitectura de la plataforma en la que se ejecuta el programa actualmente
    ''' </summary>
    ''' <returns></returns>
    Public ReadOnly Property RunningProcessorArchitecture As Architectures Implements IDevice.RunningProcessorArchitecture
        Get
            If Marshal.SizeOf(GetType(IntPtr)) = 8 Then
                Return Architectures.x64
            Else
                Return Architectures.x32
            End If
        End Get
    End Property

    ''' <summary>
    ''' Metodos de acceso a datos
    ''' </summary>
    ''' <returns></returns>
    Public ReadOnly Property DataAccessUtilities As IDataAccessUtilities = New DataAcessUtilities Implements IDevice.DataAccessUtilities


    ''' <summary>
    ''' Server communication
    ''' </summary>
    ''' <returns></returns>
    Public ReadOnly Property CurrentWebRequest As ICurrentWebRequest = New CurrentWebRequest Implements IDevice.CurrentWebRequest
    ''' <summary>
    ''' Repositorio de usuarios
    ''' </summary>
    ''' <returns></returns>
    Public ReadOnly Property SystemUserRepository As IUserGroup Implements IDevice.SystemUserRepository
        Get
            Return ActiveDirectory.RootGroup
        End Get
    End Property

    ' DeviceId 6 reads no drive, board or adapter values (that moved to a Windows package); WMI gives them.
    Private Shared Function Wmi(classAndFilter As String, propertyName As String) As String
        Using searcher As New Management.ManagementObjectSearcher($"SELECT {propertyName} FROM {classAndFilter}")
            Return String.Join(",", From o In searcher.Get().Cast(Of Management.ManagementObject)() Select CStr(o(propertyName)))
        End Using
    End Function
End Class
