Imports System.IO
Imports System.Runtime.CompilerServices

Public Module ExtensionesDeFileSystemInfo
    ''' <summary>
    ''' The engine to run the scripts of a file or folder: one filled from the settings in use.
    ''' </summary>
    <Extension>
    Public Function EngineContext(item As FileSystemInfo) As EngineContext
        Return ValmeZo.EngineContext.Default()
    End Function

    ''' <summary>
    ''' The folder of the site that serves the file: the location of the server's binding that
    ''' holds it (Files.ServerConfiguration), or Nothing when none does.
    ''' </summary>
    <Extension>
    Public Function WebDirectory(file As FileInfo) As DirectoryInfo
        Dim server = Files.ServerConfiguration.TrySydadexXmlHeader(Of ServerConfiguration)
        Dim binding = server?.Bindings.EmptyIfNull.FirstOrDefault(
            Function(b) b.Location IsNot Nothing AndAlso
                        file.FullName.StartsWith(b.Location.Localizator.TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar, StringComparison.OrdinalIgnoreCase))
        Return If(binding Is Nothing, Nothing, New DirectoryInfo(binding.Location.Localizator))
    End Function
End Module
