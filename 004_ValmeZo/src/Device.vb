''' <summary>
''' The machine the program runs on. The details come from the IDevice implementation that the
''' program loads (found by reflection), except the user's names, which come from the system; a
''' program that loads none (a test run) has no device guid and device code 0.
''' </summary>
Public MustInherit Class Device
    Implements IStatic

    Private Sub New()
    End Sub

    Private Shared _Implementation As IDevice

    Public Shared ReadOnly Property Implementation As IDevice
        Get
            If _Implementation Is Nothing Then _Implementation = DirectCast(GetType(IDevice).Create(Nothing), IDevice)
            Return _Implementation
        End Get
    End Property

    Public Shared ReadOnly Property DeviceGuid As String
        Get
            Return Implementation?.DeviceGuid
        End Get
    End Property

    ''' <summary>
    ''' The device's number: the first seven hexadecimal digits of the MD5 of DeviceGuid.
    ''' </summary>
    Public Shared ReadOnly Property UserDeviceCode As Integer
        Get
            Dim guid = DeviceGuid
            If String.IsNullOrEmpty(guid) Then Return 0
            Return Convert.ToInt32(guid.MD5.Substring(0, 7), 16)
        End Get
    End Property

    Public Shared ReadOnly Property ComputerName As String
        Get
            Return Environment.MachineName
        End Get
    End Property

    Public Shared ReadOnly Property DomainUserName As String
        Get
            Return $"{Environment.UserDomainName}\{Environment.UserName}"
        End Get
    End Property

    Public Shared ReadOnly Property IsControlKeyDown As Boolean
        Get
            Return Implementation?.Keyboard IsNot Nothing AndAlso Implementation.Keyboard.Control
        End Get
    End Property

    Public Shared ReadOnly Property DataAccessUtilities As IDataAccessUtilities
        Get
            Return Implementation?.DataAccessUtilities
        End Get
    End Property

    Public Shared ReadOnly Property OperatingSystem As IOperatingSystem
        Get
            Return Implementation?.OperatingSystem
        End Get
    End Property

    Public Shared ReadOnly Property OSFullName As String
        Get
            Return If(OperatingSystem?.FullName, Environment.OSVersion.VersionString)
        End Get
    End Property

    Public Shared ReadOnly Property RunningProcessorArchitecture As Architectures
        Get
            Return If(Environment.Is64BitProcess, Architectures.x64, Architectures.x32)
        End Get
    End Property
End Class
