' Represents a folder inside a GitHub drive and hands listing, deletion and server-info gathering
' to that drive. Child file and folder locations are built by joining paths with single slashes,
' and folder paths carry a trailing slash.
Imports ValmeZo
Imports Sydadex.Sql

<SDL("GITHUB DIRECTORY LOCATION")> Public Class GitHubDirectoryLocation
    Inherits GitHubLocationBase
    Implements IDirectoryLocation

    Public ReadOnly Property DirectoryName As String Implements IDirectoryLocation.DirectoryName
        Get
            Return Me.GetFileName
        End Get
    End Property

    Public Sub New()

    End Sub

    Sub New(git As GitHubDrive, path As String)
        MyBase.New(git, path)
    End Sub

    Public Sub Create()

    End Sub

    Public Overrides Sub Delete()
        GitHub.DeleteDirectory(Me)
    End Sub

    Public Function Combine(filePath As String) As IFileLocation Implements IDirectoryLocation.Combine
        ' The directory and file paths are joined with one slash, and a leading slash is stripped
        ' so the root yields a bare path: directory "docs/" with "/a.txt" gives "docs/a.txt".
        Dim p = $"{Path.TrimFinalSlash}/{filePath.TrimStartingSlash}".TrimStartingSlash
        Return New GitHubLocation(GitHub, p)
    End Function

    Public Function CombineDirectory(directoryPath As String) As IDirectoryLocation Implements IDirectoryLocation.CombineDirectory
        ' A trailing slash is always added, which matches the drive's convention for folders:
        ' directory "docs/" with "sub" gives "docs/sub/".
        Dim p = $"{Path.TrimFinalSlash}/{directoryPath.TrimStartingSlash.TrimFinalSlash}/"
        Return New GitHubDirectoryLocation(GitHub, p)
    End Function

    Public Function GetFiles() As IEnumerable(Of IFileLocation) Implements IDirectoryLocation.GetFiles
        Return GitHub.GetFiles(Me)
    End Function

    Public Function GetServerInfo() As IRegisteredServerInfo Implements IDirectoryLocation.GetServerInfo
        Return GitHub.GetServerInfo(Me)
    End Function

    Public ReadOnly Property Drive As IDrive Implements IDirectoryLocation.Drive
        Get
            Return GitHub
        End Get
    End Property
End Class
