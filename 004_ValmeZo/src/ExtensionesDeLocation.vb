Imports System.Runtime.CompilerServices

Public Module ExtensionesDeLocation
    ''' <summary>
    ''' The registered server whose folder holds the location, or Nothing.
    ''' </summary>
    <Extension>
    Public Function FindRegisteredServer(location As IReadableFileLocation) As RegisteredServer
        Return Config.Common.Servers.EmptyIfNull.FirstOrDefault(
            Function(s) s.DirectoryLocation IsNot Nothing AndAlso
                        location.Localizator.StartsWith(s.DirectoryLocation.Localizator, StringComparison.OrdinalIgnoreCase))
    End Function

    ''' <summary>
    ''' The authorizations written for a file or folder of the file system; other locations have
    ''' none.
    ''' </summary>
    <Extension>
    Public Function TryAuthorizations(location As ILocation) As IEnumerable(Of IAuthorization)
        If TypeOf location Is FileLocation Then Return DirectCast(location, FileLocation).File.TryAuthorizations
        If TypeOf location Is DirectoryLocation Then Return DirectCast(location, DirectoryLocation).Directory.TryAuthorizations
        Return Nothing
    End Function
End Module
