Imports Sydadex.Sql

''' <summary>
''' Cannot be instantiated and has only Shared members, all working on the Sydadex temp directory.
''' </summary>
Public MustInherit Class TempDirectory
    Implements IStatic
    ''' <summary>
    ''' Captured once when the type initializes; later changes to SydadexDirectories.TempDirectory
    ''' are not seen by the members using it.
    ''' </summary>
    Private Shared ReadOnly Property Directory As IO.DirectoryInfo = SydadexDirectories.TempDirectory

    Public Shared Function MyTestEmptyDirectory(<Runtime.CompilerServices.CallerMemberName> Optional name As String = Nothing) As IO.DirectoryInfo
        ' Reads SydadexDirectories.TempDirectory directly; CallerMemberName names the folder after
        ' the caller, e.g. MyTest\LoadsCatalog for a test named LoadsCatalog.
        Dim d = SydadexDirectories.TempDirectory.CombineDirectory("MyTest").CombineExistingDirectory(name)
        ' Deleting and recreating means each call starts with an empty folder, discarding what
        ' earlier runs left.
        d.DeleteIfExists
        d.Create
        Return d
    End Function

    Public Shared Function GetTempFile(extension As String) As IO.FileInfo
        Return Directory.GetTempFile(extension)
    End Function
    Public Shared Function GetTempFile(extension As FileExtensions) As IO.FileInfo
        ' The enum member's name is used as the extension text.
        Return GetTempFile(extension.ToString)
    End Function

    Public Shared Function CombineDirectory(name As String) As IO.DirectoryInfo
        Return Directory.CombineDirectory(name)
    End Function
    Public Shared Function CombineExistingDirectory(name As String) As IO.DirectoryInfo
        Return Directory.CombineExistingDirectory(name)
    End Function
    Public Shared Function Combine(name As String) As IO.FileInfo
        Return Directory.Combine(name)
    End Function
    Public Shared Function Combine(name As String, extension As FileExtensions) As IO.FileInfo
        Return Directory.Combine(name, extension)
    End Function

    Public Shared Function CreateTempDirectory() As IO.DirectoryInfo
        Return Directory.CreateTempDirectory
    End Function

End Class
