' Holds the drive and relative path shared by GitHub file locations and answers path-based
' questions about them, leaving deletion to subclasses.
Imports ValmeZo
Imports Sydadex.Sql
Public MustInherit Class GitHubLocationBase
    Implements Common.IRelativePathLocation
    Public ReadOnly Property Localizator As String Implements Common.IRelativePathLocation.Localizator
        Get
            ' Joins the drive's files Uri with the path, so GitHub must be set, which the
            ' parameterless constructor does not do.
            Return GitHub.FilesUri.CombineUrl(Path).ToString
        End Get
    End Property
    Public Property Path As String Implements Common.IRelativePathLocation.Path
    Public Property GitHub As GitHubDrive
    Public Sub New()
    End Sub
    Public Sub New(git As GitHubDrive, path As String)
        GitHub = git
        Me.Path = path.TrimStartingSlash
    End Sub

    Public Function Exists() As Boolean Implements Common.IRelativePathLocation.Exists
        ' A location exists when the drive returns a non-empty sha for it.
        Return GitHub.GetLocationSha(Me).IsNotNullOrEmpty
    End Function

    Public Function ParentDirectory() As Common.IDirectoryLocation Implements Common.IRelativePathLocation.ParentDirectory
        Return Me.GetParentDirectory(GitHub)
    End Function

    Public MustOverride Sub Delete() Implements Common.IRelativePathLocation.Delete
End Class
