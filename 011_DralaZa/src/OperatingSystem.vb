Imports ValmeZo

''' <summary>
''' The operating system the program runs on, as DeviceImplementation offers it: MIME types by
''' extension, its name, the .NET Framework release installed and the users and groups it knows.
''' </summary>
Public Class OperatingSystem
    Implements IOperatingSystem

    ''' <summary>
    ''' The release number of .NET Framework 4.8, the framework this program is built for.
    ''' </summary>
    Private Const NetFramework48Release As Integer = 528040

    Public Function GetMimeType(extension As String) As String Implements IOperatingSystem.GetMimeType
        Return Web.MimeMapping.GetMimeMapping("file." & extension.TrimStart("."c))
    End Function

    Public ReadOnly Property FullName As String Implements IOperatingSystem.FullName
        Get
            Return My.Computer.Info.OSFullName
        End Get
    End Property

    Public ReadOnly Property NetFrameworkVersion As String Implements IOperatingSystem.NetFrameworkVersion
        Get
            Return NetFrameworkRegistryKey.Release.ToString
        End Get
    End Property

    Public ReadOnly Property IsCompatible As Boolean Implements IOperatingSystem.IsCompatible
        Get
            Return NetFrameworkRegistryKey.Release >= NetFramework48Release
        End Get
    End Property

    Public ReadOnly Property SystemInfo As String Implements IOperatingSystem.SystemInfo
        Get
            Return $"{FullName} ({If(Environment.Is64BitOperatingSystem, "64", "32")} bits), .NET Framework release {NetFrameworkVersion}, CLR {Environment.Version}"
        End Get
    End Property

    Public ReadOnly Property SystemUserRepository As IUserGroup Implements IOperatingSystem.SystemUserRepository
        Get
            Return ActiveDirectory.RootGroup
        End Get
    End Property

End Class
