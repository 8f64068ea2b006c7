Imports System.IO
Imports System.Runtime.CompilerServices

Public Module ExtensionesDeFileSystemInfo
    ''' <summary>
    ''' The engine to run the scripts of a file or folder: the settings its folder keeps
    ''' (OwnEngineContextHeader), filled from those of the folders above it and, above the top
    ''' one, from the settings in use; its replacements followed by theirs.
    ''' </summary>
    <Extension>
    Public Function EngineContext(item As FileSystemInfo) As EngineContext
        Dim folder = If(TryCast(item, DirectoryInfo), TryCast(item, FileInfo)?.Directory)
        If folder Is Nothing Then Return ValmeZo.EngineContext.Default()
        Dim engine As New ValmeZo.EngineContext
        Dim own = folder.OwnEngineContextHeader
        If own IsNot Nothing Then engine.FillWith(own)
        Dim above = folder.Parent.EngineContext
        engine.FillWith(above)
        ' FillWith passes no lists: the folder's own replacements come first, then those above it.
        engine.Replacements = If(own?.Replacements, New List(Of Replacement)).Concat(above.Replacements.EmptyIfNull).ToList
        Return engine
    End Function

    ''' <summary>
    ''' The folder of the site that serves the file: the location of the server's binding that
    ''' holds it (Files.ServerConfiguration), else the nearest folder above it whose header (that of
    ''' its first file, as for a resources folder) marks it as one (IsWebDirectory), or Nothing.
    ''' </summary>
    <Extension>
    Public Function WebDirectory(file As FileInfo) As DirectoryInfo
        Dim server = Files.ServerConfiguration.TrySydadexXmlHeader(Of ServerConfiguration)
        Dim binding = server?.Bindings.EmptyIfNull.FirstOrDefault(
            Function(b) b.Location IsNot Nothing AndAlso
                        file.FullName.StartsWith(b.Location.Localizator.TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar, StringComparison.OrdinalIgnoreCase))
        If binding IsNot Nothing Then Return New DirectoryInfo(binding.Location.Localizator)
        Dim folder = file.Directory
        Do Until folder Is Nothing OrElse If(folder.GetFiles.OrderBy(Function(f) f.Name).FirstOrDefault?.TryReadHeaderProperty(Of Boolean)("IsWebDirectory"), False)
            folder = folder.Parent
        Loop
        Return folder
    End Function
End Module
