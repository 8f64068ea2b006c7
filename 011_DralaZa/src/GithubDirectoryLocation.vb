' Directory location on a GitHub drive. Paths are relative, have no leading slash and, when built
' by CombineDirectory, end with "/". Listing, deleting and access-path generation are passed to
' the owning GitHubDrive, exposed as GitHub. Combine and CombineDirectory normalise slashes when
' joining a child path. Create does nothing.
Imports Sydadex.Sql
Imports ValmeZo

<SDL("GITHUB DIRECTORY LOCATION")>
Public Class GitHubDirectoryLocation
    Inherits GitHubLocationBase
    Implements IDirectoryLocation

    ReadOnly Property DirectoryName As String Implements IDirectoryLocation.DirectoryName
        Get
            Return GetName()
        End Get
    End Property

    Sub New()

    End Sub

    ''' <summary>
    ''' The drive is built from the whole generic path, and only its Path part becomes the location.
    ''' </summary>
    Sub New(path As GenericPathString)
        MyClass.New(New GitHubDrive(path), path.Path)
    End Sub

    Sub New(git As GitHubDrive, path As String)
        MyBase.New(git, path)
    End Sub

    Sub Create() Implements IDirectoryLocation.Create
        'Se crea al crear ficheros
    End Sub

    ''' <summary>
    ''' Overrides the base file deletion so that the drive removes the whole directory.
    ''' </summary>
    Public Overrides Sub Delete()
        GitHub.DeleteDirectory(Me)
    End Sub

    Function Combine(filePath As String) As IFileLocation Implements IDirectoryLocation.Combine
        ' The outer TrimStartingSlash handles an empty Path. For example, "" and "a.md" give
        ' "/a.md", which becomes "a.md", while "docs/" and "/a.md" give "docs/a.md".
        Dim path = $"{Me.Path.TrimFinalSlash()}/{filePath.TrimStartingSlash()}".TrimStartingSlash
        Return New GitHubLocation(GitHub, path)
    End Function

    Function CombineDirectory(directoryPath As String) As IDirectoryLocation Implements IDirectoryLocation.CombineDirectory
        ' The result always ends with "/". For example, "docs/" and "/sub/" give "docs/sub/".
        Dim path = $"{Me.Path.TrimFinalSlash()}/{directoryPath.TrimStartingSlash.TrimFinalSlash()}/"
        Return New GitHubDirectoryLocation(GitHub, path)
    End Function

    Function GetFiles(pattern As String, mode As IO.SearchOption) As IEnumerable(Of IFileLocation) Implements IDirectoryLocation.GetFiles
        Return GitHub.GetFiles(Me, pattern, mode)
    End Function

    Function GetDirectories() As IEnumerable(Of IDirectoryLocation) Implements IDirectoryLocation.GetDirectories
        Return GitHub.GetDirectories(Me)
    End Function

    Function GenerateAccessiblePath() As AccessiblePath Implements IDirectoryLocation.GenerateAccessiblePath
        Return GitHub.GenerateAccessiblePath(Me)
    End Function

    ReadOnly Property Drive As IDrive Implements IDirectoryLocation.Drive
        Get
            Return GitHub
        End Get
    End Property
End Class
