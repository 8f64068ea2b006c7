' Base class for a location on a Sydadex server. Its serialized state is the SydadexServerDrive
' and the Path string, and every other address is derived from these two. ServerUri reads and
' writes the drive's Url, PathUri combines that Url with Path, and Uri and Localizator are built
' on PathUri. Because of this chain, a subclass that overrides Uri also changes Localizator.
' Subclasses must supply Delete and Exists.
Imports Sydadex.Sql
Public MustInherit Class SydadexServerLocationBase
    Implements ILocation
    ''' <summary>
    ''' Derived from SydadexServerDrive, which is stored in place of this value.
    ''' </summary>
    <NoSerialize>
    Public Property ServerUri As Uri
        Get
            ' Nothing while SydadexServerDrive is Nothing; the setter below creates the drive on
            ' first assignment.
            Return SydadexServerDrive?.Url
        End Get
        Set(value As Uri)
            If SydadexServerDrive Is Nothing Then
                SydadexServerDrive = New SydadexServerDrive(value)
            Else
                SydadexServerDrive.Url = value
            End If
        End Set
    End Property
    Public Property Path As String
    <NoSerialize>
    Public Overridable ReadOnly Property Uri As Uri
        Get
            Return PathUri
        End Get
    End Property
    <NoSerialize>
    Public ReadOnly Property PathUri As Uri
        Get
            ' Returns Nothing while there is no drive or Url.
            Return ServerUri?.CombineUrl(Path)
        End Get
    End Property

    <NoSerialize>
    Protected ReadOnly Property Name As String
        Get
            Return PathUri?.GetFilename
        End Get
    End Property

    Public Function ParentDirectory() As IDirectoryLocation Implements ILocation.ParentDirectory
        ' Slashes are trimmed from both ends of the path before it is split. For example,
        ' "/a/b/c/" becomes "a/b/c", whose parent is "a/b/" on the same drive.
        Dim codes As String = Path.EmptyIfNull.TrimStartingSlash.TrimFinalSlash
        ' A Path that is Nothing, empty or only slashes is treated as the root, which has no
        ' parent.
        If codes.IsNullOrEmpty Then Return Nothing

        Dim parts = codes.Split("/")
        ' For a single segment such as "a", Take(0) leaves an empty string, so the parent becomes
        ' "/". SydadexServerDrive must be set whenever Path is non-empty.
        Return SydadexServerDrive.CreateDirectoryLocation(String.Join("/", parts.Take(parts.Count - 1)) & "/")
    End Function

    Public MustOverride Sub Delete() Implements ILocation.Delete
    Public MustOverride Function Exists() As Boolean Implements ILocation.Exists

    Protected Function GetName() As String
        Return PathUri?.GetFilename
    End Function

    Public Property SydadexServerDrive As SydadexServerDrive

    Private Function SydadexServer() As SydadexServerAnalysisInfo
        ' Called without tryOnly, so a failure to read the server is not turned into Nothing.
        Return SydadexServerDeUri(ServerUri)
    End Function

    <NoSerialize>
    Public ReadOnly Property Localizator As String Implements ILocation.Localizator
        Get
            ' Returns Nothing when Uri is Nothing, for example before any drive is set.
            Return Uri?.AbsoluteUri
        End Get
    End Property
End Class
