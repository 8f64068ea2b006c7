' Presents one branch of a GitHub repository as a drive whose files and folders are addressed by
' repository-relative paths, with folder paths ending in a slash. Listing uses the contents API
' and makes one request per folder when recursing, and reads fetch blobs by sha and decode their
' base64 text. Text writes use the contents create and update calls. Byte writes build a blob,
' then a tree on top of the branch head's tree, then a commit, and then move the branch ref. Each
' public operation builds its own Octokit client, blocks on the returned tasks and rethrows the
' inner exception of an AggregateException. Locations keep a cached blob sha that reads and writes
' refresh.
Imports ValmeZo
Imports ValmeZo.Config
Imports Sydadex.Sql
Imports Octokit

' About Github c# API, see https://octokit.github.io/octokit.net/
' Samples here: https://github.com/octokit/octokit.net
Public Class GitHubDrive
    Implements IGitHubDrive

    Public ReadOnly Property UniqueName As String Implements IDrive.UniqueName
        Get
            ' The branch is not part of this name, so two drives on different branches of the same
            ' repository report the same value.
            Return $"https://github.com/{RepositoryOwner}/{RepositoryName}"
        End Get
    End Property

    Public ReadOnly Property FilesUri As Uri
        Get
            ' The host packs owner, repository and branch separated by dots, which is the form the
            ' Uri constructor below parses back.
            Return New Uri($"github://{RepositoryOwner}.{RepositoryName}.{Branch}")
        End Get
    End Property

    Public ReadOnly Property Icon16 As Images16 Implements IDrive.Icon16
        Get
            Return Images16.GitHub
        End Get
    End Property

    Public ReadOnly Property Icon32 As Images32 Implements IDrive.Icon32
        Get
            Return Images32.Github
        End Get
    End Property

    ''' <summary>
    ''' Example: 'ProjectSamples'.
    ''' </summary>
    ''' <value>
    ''' The name of the repository.
    ''' </value>
    Property RepositoryName As String Implements IGitHubDrive.RepositoryName

    ''' <summary>
    ''' The owner of the repository.
    ''' </summary>
    ''' <value>
    ''' The repository owner.
    ''' </value>
    Property RepositoryOwner As String Implements IGitHubDrive.RepositoryOwner

    ''' <summary>
    ''' Example: 'AvanzadoV3'.
    ''' </summary>
    ''' <value>
    ''' The branch.
    ''' </value>
    Property Branch As String Implements IGitHubDrive.Branch

    Property Credentials As IDriveCredentials Implements IDrive.Credentials

    Property UseDefaultCredentials As Boolean = True Implements IDrive.UseDefaultCredentials
    ReadOnly Property DefaultCredentials As IDriveCredentials Implements IDrive.DefaultCredentials
        Get
            ' The null-conditional yields Nothing when no environment is configured.
            Return Config.Common.Environment?.GitHubToken
        End Get
    End Property

#Region "Constructors"

    Public Sub New()

    End Sub

    Public Sub New(repoOwner As String, repoName As String, branch As String)
        Me.RepositoryOwner = repoOwner
        Me.RepositoryName = repoName
        Me.Branch = branch
    End Sub

    Public Sub New(url As Uri)
        Dim parts = url.Host.Split(".")
        If parts.Count = 3 AndAlso url.Scheme = CustomProtocols.github.ToString Then
            RepositoryOwner = parts.ElementAt(0)
            RepositoryName = parts.ElementAt(1)
            Branch = parts.ElementAt(2)
            Return
        End If
        Throw New SydadexException(String.Format(ValmeZo.Language.Literals.UrlNotRecognizedAsAwsS3ValidAddressParameterBetweenParentheses, url.ToString))
    End Sub

    ''' <summary>
    ''' This header is shared by every client the drive creates and by the token verification in
    ''' GitHubToken.
    ''' </summary>
    Friend Shared ReadOnly ProductHeader As New ProductHeaderValue("Sydadex")
#End Region

#Region "Files I/O"

    Public Function CreateFileLocation(path As String) As IFileLocation Implements IDrive.CreateFileLocation
        Return New GitHubLocation(Me, path)
    End Function

    Public Function CreateDirectoryLocation(path As String) As IDirectoryLocation Implements IDrive.CreateDirectoryLocation
        Return New GitHubDirectoryLocation(Me, path)
    End Function

    ''' <summary>
    ''' The listing is recursive, so files in nested folders count too, and only file entries are
    ''' kept. A single file is deleted by its path and the blob sha from the listing, and an empty
    ''' listing does nothing.
    ''' </summary>
    Public Sub DeleteDirectory(location As GitHubDirectoryLocation)
        Dim gh = CreateClient()

        Dim files = GetFiles(gh, location)
        Dim castedFiles = files.Where(Function(c) c.Type = Octokit.ContentType.File).ToList

        If castedFiles.Count = 1 Then
            Dim fi = castedFiles.Single()
            DeleteFile(gh, GetLocation(fi.Path), fi.Sha)
        ElseIf castedFiles.Count > 0 Then
            Throw New NotImplementedException
        End If
    End Sub

    ''' <summary>
    ''' Relies on the sha already stored on the location by an earlier read, write or listing;
    ''' GitHub needs the current blob sha to delete a file.
    ''' </summary>
    Public Sub DeleteFile(location As GitHubLocation)
        Dim gh = CreateClient()
        DeleteFile(gh, location, location.Sha)
    End Sub
    Private Sub DeleteFile(client As Octokit.GitHubClient, location As IRelativePathLocation, sha As String)
        ' The commit message names only the file, not its folder.
        Dim msg = String.Format(ValmeZo.Language.Literals.DeletedFileParameterBetweenAccents, IO.Path.GetFileName(location.Path))
        Dim args As New DeleteFileRequest(msg, sha, Branch)
        Try
            ' Wait wraps failures in an AggregateException, and the handler rethrows the inner
            ' Octokit exception so callers see the actual API error.
            client.Repository.Content.DeleteFile(RepositoryOwner, RepositoryName, location.Path, args).Wait()
        Catch hide As AggregateException
            If hide.InnerException IsNot Nothing Then
                Throw hide.InnerException
            Else
                Throw hide
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Only GitHub locations produce a path; any other location gives Nothing.
    ''' </summary>
    Public Function FilePathFromLocation(location As ILocation) As String Implements IDrive.FilePathFromLocation
        Dim gitLocation = TryCast(location, GitHubLocation)
        If gitLocation IsNot Nothing Then
            Return gitLocation.Path
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Byte in github is received as Base64Encoded
    ''' </summary>
    Public Sub WriteBytes(fileLocation As GitHubLocation, content() As Byte)
        Dim base64Content = Convert.ToBase64String(content)

        Dim gh = CreateClient()
        ' A missing file yields Nothing, which makes the private overload word the commit as a
        ' creation rather than an edit.
        Dim sha = TryGetLocationSha(fileLocation, gh)
        fileLocation.Sha = sha
        Try
            ' The returned blob sha replaces the cached one, so a later delete on this location
            ' uses the new content's sha.
            fileLocation.Sha = WriteBytes(fileLocation.Path, sha, content, gh)

        Catch hide As AggregateException
            If hide.InnerException IsNot Nothing Then
                Throw hide.InnerException
            Else
                Throw hide
            End If
        End Try
    End Sub
    ''' <summary>
    ''' The sha only chooses between the edited and created commit messages; it is not sent to
    ''' GitHub, so an existing file at the path is simply replaced in the new tree.
    ''' </summary>
    Private Function WriteBytes(path As String, sha As String, content() As Byte, client As Octokit.GitHubClient) As String
        Dim base64Content = Convert.ToBase64String(content)
        Dim msg As String = Nothing
        If sha.IsNotNullOrEmpty Then
            msg = String.Format(ValmeZo.Language.Literals.EditedFileParameterBetweenAccents, path)
        Else
            msg = String.Format(ValmeZo.Language.Literals.CreatedFileParameterBetweenAccents, path)
        End If

        'Si encoding no está explicitado, se asume 'utf-8', y esto destroza los bytes enviados, 
        'luego, el archivo recepcionado es incorrecto.
        Dim nb As New NewBlob With {.Content = base64Content, .Encoding = EncodingType.Base64}

        Dim blobInfo = client.Git.Blob.Create(RepositoryOwner, RepositoryName, nb).Result

        'Crear el blob, es un proceso en el que se determina o se crea el SHA1 del blob, y se mete en el repositorio GIT. 
        'Luego, crear los 3 objetos siguientes (commit, tree y blobRef) sirve para crear una nueva versión de opciones, y actualizar el puntero 'heads/master' o de 'branch' 
        'para que apunte a ese nuevo commit. AUNQUE SIN TOCAR heads/master, es posible hacer un push, y veríamos en GIT un commit colgando con todo el contenido,
        '(como se hacía en 'Cómo utilizar un repo Git' https://git-scm.com/book/en/v2/Git-Internals-Plumbing-and-Porcelain) que es posible recuperar luego. 

        'Describe que drive.blob se graba, y cuando es grabado, este método detecta mediante SHA1 que ya existe, y apunta a el. 
        'El resultado es el mismo.

        Dim blob As BlobReference
        Dim url = ApiUrls.Blobs(RepositoryOwner, RepositoryName)
        ' A blob posted with identical content gets the same sha, so this second post with a
        ' three-minute timeout returns the sha that the tree entry uses.
        blob = client.Connection.Post(Of BlobReference)(url, nb, Nothing, Nothing, TimeSpan.FromMinutes(3)).Result.Body

        'Ref es como una variable que se apunta hacia commits

        Dim ref = client.Git.Reference.Get(RepositoryOwner, RepositoryName, "heads/" & Branch).Result
        ' The head commit is fetched only for its tree sha, which becomes the base of the new
        ' tree.
        Dim com = client.Git.Commit.Get(RepositoryOwner, RepositoryName, ref.Object.Sha).Result
        ' With a base tree, every other path in the branch is carried over unchanged and only the
        ' entry added below differs; a nested path such as "docs/a.txt" makes GitHub rebuild the
        ' intermediate folders.
        Dim nt As New NewTree With {.BaseTree = com.Tree.Sha}
        ' Mode 100644 marks the entry as a regular file in Git.
        nt.Tree.Add(New NewTreeItem With {.Path = path, .Mode = "100644", .Type = TreeType.Blob, .Sha = blob.Sha})
        Dim tr = client.Git.Tree.Create(RepositoryOwner, RepositoryName, nt).Result

        '- Create the new commit with this tree
        Dim nc As New NewCommit(msg, tr.Sha, ref.Object.Sha)
        ' The previous head is the only parent, so the write adds one commit on top of the branch
        ' history.
        Dim commit = client.Git.Commit.Create(RepositoryOwner, RepositoryName, nc).Result

        ' A ReferenceUpdate with only a sha is not forced, so if the branch moved after the ref
        ' was read, GitHub rejects the update instead of discarding the other commit.
        Dim updatedRef = client.Git.Reference.Update(RepositoryOwner, RepositoryName, "heads/" & Branch, New ReferenceUpdate(commit.Sha)).Result

        ' The blob sha is returned rather than the commit sha because the contents listing reports
        ' blob shas, and GetLocationSha compares against those.
        Return blob.Sha
    End Function

    ''' <summary>
    ''' The text is passed as plain text; the request's final True argument lets Octokit do the
    ''' base64 conversion.
    ''' </summary>
    Public Sub WriteText(fileLocation As GitHubLocation, convertContentToBase64 As String)
        Dim client = CreateClient()
        Dim sha = TryGetLocationSha(fileLocation, client)
        fileLocation.Sha = sha
        Try
            fileLocation.Sha = WriteText(fileLocation.Path, sha, convertContentToBase64, client)

        Catch hide As AggregateException
            If hide.InnerException IsNot Nothing Then
                Throw hide.InnerException
            Else
                Throw hide
            End If
        End Try
    End Sub
    ''' <summary>
    ''' GitHub accepts an update only with the file's current blob sha, which is why a known sha
    ''' selects UpdateFile and its absence selects CreateFile.
    ''' </summary>
    Private Function WriteText(path As String, sha As String, content As String, client As Octokit.GitHubClient) As String
        Dim contents = client.Repository.Content
        Dim result As Task(Of RepositoryContentChangeSet)
        If sha.IsNotNullOrEmpty Then
            Dim args As New UpdateFileRequest(String.Format(ValmeZo.Language.Literals.EditedFileParameterBetweenAccents, path),
                                                content, sha, Branch, True)
            result = contents.UpdateFile(RepositoryOwner, RepositoryName, path, args)
        Else
            Dim args As New CreateFileRequest(String.Format(ValmeZo.Language.Literals.CreatedFileParameterBetweenAccents, path),
                                                content, Branch, True)
            result = contents.CreateFile(RepositoryOwner, RepositoryName, path, args)
        End If

        ' This is the content sha of the new file version, so the caller can store it on the
        ' location.
        Return result.Result.Content.Sha
    End Function

    Public Function ReadAllBytes(location As GitHubLocation) As Byte()
        Dim result() As Byte = Nothing
        SessionInformation.Add("Download from GIT:", Sub()
                                                         Dim gh = CreateClient()
                                                         ' The sha is looked up again from the parent
                                                         ' folder's listing instead of reusing the cached
                                                         ' value, so reads always follow the branch's current
                                                         ' content. A missing file makes GetLocationSha
                                                         ' throw, so the Nothing result applies only when the
                                                         ' listing reports an empty sha.
                                                         location.Sha = GetLocationSha(location, gh)
                                                         If location.Sha.IsNotNullOrEmpty Then
                                                             result = ReadAllBytes(location.Sha, gh)
                                                         End If
                                                     End Sub)
        Return result
    End Function
    Private Function ReadAllBytes(sha As String, client As Octokit.GitHubClient) As Byte()
        Dim bl = DownloadBlob(sha, client)
        ' GitHub returns blob content as base64 text broken into lines, so the lines are joined
        ' without separators before decoding.
        Dim cont = String.Join(String.Empty, bl.Content.Lineas)
        Return cont.DecodeFromBase64String
    End Function

    Private Function ReadString(sha As String, client As Octokit.GitHubClient) As String
        ' The text comes from the same blob download as ReadAllBytes, so each call costs one API
        ' request.
        Return ReadAllBytes(sha, client).GetString
    End Function

    Private Function DownloadBlob(sha As String, client As Octokit.GitHubClient) As Blob
        Return client.Git.Blob.Get(RepositoryOwner, RepositoryName, sha).Result
    End Function

    Public Function Exists(location As IRelativePathLocation) As Boolean
        Dim gh = CreateClient()
        ' A path that is empty after removing trailing slashes denotes the root, so existence
        ' there depends on the parent listing; any other path exists when a sha is found for it.
        If location?.Path?.
            TrimEnd("/").IsNullOrEmpty Then

            Return GetFiles(gh, DirectCast(location.ParentDirectory, GitHubDirectoryLocation), False) IsNot Nothing
        Else
            Return TryGetLocationSha(location, gh).IsNotNullOrEmpty
        End If
    End Function

    Public Function GetLocationSha(location As IRelativePathLocation) As String
        ' Unlike the private overload of the same name, this goes through TryGetLocationSha and
        ' returns Nothing instead of throwing when the file is absent.
        Return TryGetLocationSha(location, CreateClient)
    End Function

    Private Function GetLocationSha(location As IRelativePathLocation, client As Octokit.GitHubClient) As String
        ' Only the parent folder is listed, without recursion, and entries are matched on their
        ' full repository path: "docs/a.txt" is looked up among the entries of "docs".
        Dim result = GetFiles(client, location.ParentDirectory, False).FirstOrDefault(Function(c) c.Path = location.Path)
        If result Is Nothing Then
            Throw New SydadexException(String.Format(ValmeZo.Language.Literals.FileNotFoundParameter, location.Path))
        Else
            Return result.Sha
        End If
    End Function
    ''' <summary>
    ''' Any failure yields Nothing after ExcepcionSilenciosa handles it, including network or
    ''' authentication errors as well as a missing file.
    ''' </summary>
    Private Function TryGetLocationSha(location As IRelativePathLocation, client As Octokit.GitHubClient) As String
        Try
            Return GetLocationSha(location, client)
        Catch ex As Exception
            ex.ExcepcionSilenciosa()
            Return Nothing
        End Try

    End Function
#End Region

    Public Function GetServerInfo() As IRegisteredServerInfo
        ' A Nothing directory makes GetFiles list from the repository root.
        Return GetServerInfo(Nothing)
    End Function

    Friend Function GetServerInfo(dir As GitHubDirectoryLocation) As IRegisteredServerInfo
        Dim gh = CreateClient()
        ' The walk is recursive, and every catalog or report costs an extra blob download in
        ' LoadContent.
        Dim files = GetFiles(gh, dir, True)
        Dim catalogsRegistered As New List(Of CatalogDefinition)
        Dim reportsRegistered As New List(Of ReportDefinition)
        Dim pathList As New List(Of String)

        For Each f In files
            Dim r As IServerFile = Nothing
            r = LoadContent(f, gh)

            Dim r1 = TryCast(r, CatalogDefinition)
            Dim r2 = TryCast(r, ReportDefinition)
            If r1 IsNot Nothing Then
                catalogsRegistered.Add(r1)
            ElseIf r2 IsNot Nothing Then
                reportsRegistered.Add(r2)
            End If
            ' Every entry is recorded as accessible, including files that are neither catalogs nor
            ' reports, and folders are marked with a trailing slash.
            pathList.Add(f.Path & If(f.Type = Octokit.ContentType.Dir, "/", String.Empty))
        Next
        Dim result = New RegisteredServerInfo
        result.Catalogs = catalogsRegistered
        result.Reports = reportsRegistered
        result.AccessiblePaths = pathList.ToAccessiblePaths
        Return result
    End Function

    Private Function LoadContent(content As RepositoryContent, client As Octokit.GitHubClient) As IServerFile
        Dim path = content.DownloadUrl?.TryToAbsoluteUri
        ' The file type comes from the extension of the download URL; only catalog and report
        ' extensions produce a definition, and every other entry returns Nothing.
        Dim fileExtension = path.GetExtension.ToFileExtension

        Dim result As IServerFile = Nothing
        Select Case fileExtension
            Case FileExtensions.catalog
                result = New CatalogDefinition
            Case FileExtensions.report
                result = New ReportDefinition
        End Select

        If result IsNot Nothing Then
            Dim loc As GitHubLocation = CreateFileLocation(content.Path)
            ' The sha from the listing is stored so the definition's location can be deleted
            ' without another lookup.
            loc.Sha = content.Sha
            result.InvariantAddress = loc
            result.FileName = path.GetFilename
            Dim pats = content.Path.Split("/")
            ' Path holds the folder segments only: "a/b/x.catalog" gives "a" and "b".
            result.Path = pats.Take(pats.Count - 1).ToList
            ' The variable named sha holds the decoded file text, not a hash, and the Guid and
            ' Name properties are read from it.
            Dim sha = ReadString(content.Sha, client)
            result.Guid = sha.TryReadProperty(Of String)("Guid", Nothing)
            ' Catalogs take their name from their content, while reports use the file name without
            ' its extension.
            If fileExtension = FileExtensions.catalog Then
                result.Name = sha.TryReadProperty(Of String)("Name", Nothing)
            Else
                result.Name = path.GetFileNameWithoutExtension
            End If
        End If

        Return result
    End Function

    Function GetFiles() As IEnumerable(Of IFileLocation) Implements IDrive.GetFiles
        Return GetFiles(Nothing)
    End Function

    Public Function GetFiles(dir As GitHubDirectoryLocation) As IEnumerable(Of IFileLocation)
        ' Folders are included in the result with a trailing slash so they can be told apart from
        ' files.
        Dim content = GetFiles(CreateClient(), dir, True)
        Dim files = content.Select(
            Function(content1) If(content1.Type = Octokit.ContentType.Dir,
                                    content1.Path & "/", content1.Path))

        Return Me.CreateFileLocationsFromPaths(files)
    End Function

    ''' <summary>
    ''' The files under dir whose path matches the pattern; subfolders too unless mode is TopDirectoryOnly.
    ''' </summary>
    Public Function GetFiles(dir As GitHubDirectoryLocation, pattern As String, mode As IO.SearchOption) As IEnumerable(Of IFileLocation)
        ' Folders are dropped, and the pattern is tested against the full repository path;
        ' subfolders are searched only when the mode is AllDirectories.
        Return GetFiles(CreateClient(), dir, mode = IO.SearchOption.AllDirectories) _
            .Where(Function(c) c.Type = Octokit.ContentType.File AndAlso c.Path.MatchWildCards(pattern)) _
            .Select(Function(c) CreateFileLocation(c.Path)).ToList
    End Function

    Public Function GetDirectories(dir As GitHubDirectoryLocation) As IEnumerable(Of IDirectoryLocation)
        ' Only the immediate subfolders are returned, each with a trailing slash so it forms a
        ' directory location.
        Return GetFiles(CreateClient(), dir, False).Where(Function(c) c.Type = Octokit.ContentType.Dir) _
            .Select(Function(c) CreateDirectoryLocation(c.Path & "/")).ToList
    End Function

    Public Function GenerateAccessiblePath(dir As GitHubDirectoryLocation) As AccessiblePath
        ' Folders end with a slash, as in GetFiles(dir).
        Return GetFiles(CreateClient(), dir, True) _
            .Select(Function(c) If(c.Type = Octokit.ContentType.Dir, c.Path & "/", c.Path)).ToList.ToAccessiblePath(False)
    End Function

    Private Function GetFiles(client As Octokit.GitHubClient, dir As GitHubDirectoryLocation, Optional recursive As Boolean = True) As IEnumerable(Of RepositoryContent)
        Dim files As IReadOnlyList(Of RepositoryContent)
        Try
            ' A Nothing directory, or a path that is empty once trailing slashes are removed,
            ' selects the root overload; otherwise the slash-free path is requested on the drive's
            ' branch.
            Dim t = dir?.Path?.TrimEnd("/")
            If t.IsNullOrEmpty Then
                files = client.Repository.Content.GetAllContentsByRef(RepositoryOwner, RepositoryName, Branch).Result
            Else
                files = client.Repository.Content.
                        GetAllContentsByRef(RepositoryOwner, RepositoryName, t, Branch).Result
            End If
        Catch ex As AggregateException
            ' Result wraps API errors in an AggregateException, and this handler passes on the
            ' inner exception when there is one.
            If ex.InnerException IsNot Nothing Then
                Throw ex.InnerException
            Else
                Throw ex
            End If
        End Try

        Dim result = New List(Of RepositoryContent)

        ' The traversal is depth-first: each folder's descendants follow it immediately, so the
        ' root entries "a", "b" with "a/x" inside give the order "a", "a/x", "b". Each folder
        ' costs one request.
        For Each c In files
            result.Add(c)
            If c.Type = Octokit.ContentType.Dir AndAlso recursive Then
                result.AddRange(GetFiles(client, CreateDirectoryLocation(c.Path), True))
            End If
        Next

        Return result
    End Function

    Private Function CreateClient() As Octokit.GitHubClient
        ' A new client is built for each operation from the shared product header and the
        ' credentials current at that moment.
        Return ProductHeader.CreateNewClient(Me.CurrentCredentials)
    End Function

    Public Function GetLocation(path As String) As GitHubLocation
        Return New GitHubLocation(Me, path)
    End Function

End Class
