Imports System.Runtime.CompilerServices
Imports ValmeZo

''' <summary>
''' Names and parents of the locations a drive holds, read from their "/"-separated paths.
''' </summary>
Public Module ExtensionesDeRelativePathLocation

    ''' <summary>
    ''' The last segment of the path, without a folder's trailing slash: "docs/img/" gives "img".
    ''' </summary>
    <Extension>
    Public Function GetName(location As IRelativePathLocation) As String
        Return location.Path.TrimEnd("/"c).Split("/"c).Last
    End Function

    ''' <summary>
    ''' The folder above the location on the drive; the root for a top-level path.
    ''' </summary>
    <Extension>
    Public Function GetParentDirectory(location As IRelativePathLocation, drive As IDrive) As IDirectoryLocation
        Dim trimmed = location.Path.TrimEnd("/"c)
        Return drive.CreateDirectoryLocation(trimmed.Substring(0, trimmed.LastIndexOf("/"c) + 1))
    End Function

End Module
