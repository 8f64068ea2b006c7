' Wraps one S3 bucket for the drive layer: it resolves bucket name and region from a bucket name
' or an S3 URL, builds the bucket's https and S3-scheme addresses, and hands out file and
' directory location objects. Reads, deletes, existence checks and listings call the S3 client
' directly, each creating a fresh client. Uploads, downloads and copies are wrapped as action
' objects and run through a new engine context. Both paths take their credentials from
' CurrentCredentials. Directory locations come back into GetFiles and GetServerInfo, whose path is
' used as the listing prefix.
Imports Amazon.Runtime
Imports Amazon.S3
Imports Amazon.S3.Model
Imports ValmeZo
Imports Sydadex.Sql
Imports ns = Sydadex.Sql

Public Class AmazonS3Bucket : Implements IAmazonS3Bucket

#Region " Properties "

    ''' <summary>
    ''' Every constructor chains here, so region starts as the standard US value and default
    ''' credentials are on until a caller changes them.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.Region = AmazonRegions.US_Standard.AttrString
        Me.UseDefaultCredentials = True
    End Sub

    ''' <summary>
    ''' The host is split on dots and matched by part count.
    ''' </summary>
    Public Sub New(url As Uri)
        Me.New()
        Dim domains = url.Host.Split(".")
        ' eg. something.s3.us-east-1.amazonaws.com (4 dots)
        If domains.Count = 5 AndAlso domains.ElementAt(1) = "s3" AndAlso domains.ElementAt(3) = "amazonaws" AndAlso domains.ElementAt(4) = "com" Then
            Me.BucketName = domains.First
            Me.Region = domains.Skip(2).First
        ElseIf domains.Count = 4 AndAlso domains.ElementAt(1).StartsWith("s3-") AndAlso domains.ElementAt(3) = "com" Then
            ' eg. something.s3-eu-west-1.amazonaws.com (3 dots)
            Me.BucketName = domains.First
            Me.Region = domains.ElementAt(1).Split("-").Skip(1).Join("-")
        ElseIf domains.Count = 3 Then
            ' A three-part host has no S3 marker to parse, so the whole host becomes the bucket
            ' name and the region falls back to the standard US value.
            Me.BucketName = url.Host
            Me.Region = AmazonRegions.US_Standard.AttrString
        Else
            Throw New ns.SydadexException(Language.Literals.UrlNotRecognizedAsAwsS3ValidAddressParameterBetweenParentheses.Formato(url.ToString))
        End If
    End Sub

    Public Sub New(name As String)
        Me.New()
        Me.BucketName = name
    End Sub

    Public Property BucketName As String Implements IAmazonS3Bucket.BucketName

    Public Property Region As String

    ''' <summary>
    ''' For region "eu-west-1" this yields "s3-eu-west-1". The dashed form is used whichever URL
    ''' form the region was parsed from.
    ''' </summary>
    Private ReadOnly Property RegionSubdomain As String
        Get
            If Me.Region.IsNullOrEmpty Then Return "s3"
            Return "s3-" & Me.Region
        End Get
    End Property

    ''' <summary>
    ''' For bucket "b" in region "eu-west-1" the host is b.s3-eu-west-1.amazonaws.com. UniqueName is
    ''' taken from this address, so two instances with the same name and region are the same drive.
    ''' </summary>
    Public ReadOnly Property Uri As Uri
        Get
            Return New Uri("{0}://{1}.{2}.amazonaws.com/".Formato(Enumerados.UriScheme.Https.AttrString, Me.BucketName, Me.RegionSubdomain))
        End Get
    End Property

    ''' <summary>
    ''' Same host as Uri but with the S3 scheme. Locations append their key to it to form their
    ''' Localizator.
    ''' </summary>
    Public ReadOnly Property FilesUri As Uri
        Get
            Return New Uri("{0}://{1}.{2}.amazonaws.com/".Formato(Enumerados.UriScheme.S3.AttrString, Me.BucketName, Me.RegionSubdomain))
        End Get
    End Property

    Public ReadOnly Property UniqueName As String Implements IDrive.UniqueName
        Get
            Return Me.Uri.ToString
        End Get
    End Property

    Public ReadOnly Property Icon16 As Common.Images16 Implements common.IDrive.Icon16
        Get
            Return Images16.BucketS3
        End Get
    End Property

    Public ReadOnly Property Icon32 As Images32 Implements common.IDrive.Icon32
        Get
            Return Images32.AmazonS3
        End Get
    End Property

    Public Property Credentials As IDriveCredentials Implements IDrive.Credentials

    Public Property UseDefaultCredentials As Boolean Implements IDrive.UseDefaultCredentials

    ''' <summary>
    ''' Gives Nothing when no environment is configured.
    ''' </summary>
    Public ReadOnly Property DefaultCredentials As IDriveCredentials Implements IDrive.DefaultCredentials
        Get
            Return Common.Config.Common.Environment?.AmazonKey
        End Get
    End Property

#End Region

#Region " Methods "

    ''' <summary>
    ''' Each transfer method builds an action pointing back at this bucket and runs it on a new
    ''' engine carrying the current credentials.
    ''' </summary>
    Public Sub Download(file As IO.FileInfo, path As ValmeZo.PathString)
        Dim action As New DownloadFileFromS3Action With {.Bucket = Me, .File = file, .Path = path}
        Me.CreateEngine.Execute(action)
    End Sub

    Public Sub CreateCopy(sourcePath As String, targetPath As String)
        Dim action As New CopyFileFromS3ToS3Action With {.Bucket = Me, .SourcePath = sourcePath, .TargetPath = targetPath}
        Me.CreateEngine.Execute(action)
    End Sub

    Public Sub Upload(bytes() As Byte, key As String, permission As S3CannedACL)
        Dim action = New UploadToS3Action(bytes, key, Me, permission)
        Me.CreateEngine.Execute(action)
    End Sub

    Public Sub Upload(file As IO.FileInfo, path As String)
        Dim action As New UploadFileToS3Action With {.Bucket = Me, .File = file, .Path = path}
        Me.CreateEngine.Execute(action)
    End Sub

    ''' <summary>
    ''' Only files under baseDir are accepted. The key is the file's path relative to baseDir placed
    ''' under folderName, or under nothing when folderName is Nothing, and written with web slashes.
    ''' The key used is returned so callers can address the upload.
    ''' </summary>
    Public Function UploadToFolder(folderName As ValmeZo.PathString, file As IO.FileInfo, baseDir As IO.DirectoryInfo) As ValmeZo.PathString
        If baseDir.Contains(file) Then
            Dim relPath = file.RelativePathFrom(baseDir)
            Dim path = folderName.IfIsNull(String.Empty).Combine(relPath).ToWebSlashes()
            Me.Upload(file, path)
            Return path
        End If
        Throw New ns.SydadexException(Language.Literals.TheFileNotWithinBaseFolderParameterBetweenParentheses.Formato(file.ToString))
    End Function

    Public Function GetString(key As String) As String
        Return Me.GetStream(key).GetString
    End Function

    Private Function GetString(key As String, client As AmazonS3Client) As String
        Return Me.GetStream(key, client).GetString
    End Function

    Public Function GetBytes(key As String) As Byte()
        Dim mem = New IO.MemoryStream
        ' The client and the response stream are disposed before returning, which is why the body
        ' is first copied into memory.
        Using client = Me.CreateClient, stream = Me.GetStream(key, client)
            stream.CopyTo(mem)
        End Using
        Return mem.ToArray
    End Function

    Public Function GetStream(key As String) As IO.Stream
        Return Me.GetStream(key, Me.CreateClient)
    End Function

    ''' <summary>
    ''' A Nothing key is rejected before any request is sent. The caller owns the returned response
    ''' stream.
    ''' </summary>
    Private Function GetStream(key As String, client As AmazonS3Client) As IO.Stream
        If key Is Nothing Then Throw New ArgumentNullException("key")
        Dim request As New GetObjectRequest With {.BucketName = Me.BucketName, .Key = key}
        Return client.GetObject(request).ResponseStream
    End Function

    Public Sub Delete(path As ValmeZo.PathString)
        Dim request As New DeleteObjectRequest With {.BucketName = Me.BucketName}
        request.Key = path.ToWebSlashes()
        Me.CreateClient.DeleteObject(request)
    End Sub

    ''' <summary>
    ''' Any error, including a network or credential failure, is reported as False. Use
    ''' FileExistsWithException when failures must be told apart from absence.
    ''' </summary>
    Public Function FileExists(key As String) As Boolean
        Try
            Return Me.FileExistsWithException(key)
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' MaxKeys = 1 keeps the check to a single list request. With an empty or Nothing key the
    ''' result is True whenever the bucket holds any object.
    ''' </summary>
    Public Function FileExistsWithException(key As String) As Boolean
        Dim client = Me.CreateClient
        ' Keys are listed in order, so an exact key comes first among those it prefixes; only an
        ' exact match or a key below it as a folder counts, so "data/a" is false if only
        ' "data/ab.csv" exists; a folder "data/" (or the root) exists once a key lies below it.
        Dim request = New ListObjectsRequest With {.BucketName = Me.BucketName, .Prefix = key, .MaxKeys = 1}
        Dim response = client.ListObjects(request)
        Return response.S3Objects.Count = 1 AndAlso (String.IsNullOrEmpty(key) OrElse response.S3Objects(0).Key = key OrElse response.S3Objects(0).Key.StartsWith(key.TrimEnd("/"c) & "/"))
    End Function

    ''' <summary>
    ''' Returns ReadWrite for any key, without contacting S3.
    ''' </summary>
    Public Function FilePermission(key As String) As AccessType Implements IAmazonS3Bucket.FilePermission
        Return AccessType.ReadWrite
    End Function

    Public Function CreateFileLocation(path As String) As IFileLocation Implements IAmazonS3Bucket.CreateFileLocation
        Return New AmazonS3Location(Me, path)
    End Function

    Public Function CreateDirectoryLocation(path As String) As IDirectoryLocation Implements IAmazonS3Bucket.CreateDirectoryLocation
        Return New AmazonS3DirectoryLocation With {.Bucket = Me, .Path = path}
    End Function

    ''' <summary>
    ''' Gives Nothing for locations that are not S3 locations.
    ''' </summary>
    Public Function FilePathFromLocation(location As ILocation) As String Implements IDrive.FilePathFromLocation
        Dim amazonLoc = TryCast(location, AmazonS3LocationBase)
        If amazonLoc IsNot Nothing Then Return amazonLoc.Path
        Return Nothing
    End Function

    Public Overloads Function GetServerInfo() As IRegisteredServerInfo
        Return Me.GetServerInfo(Nothing)
    End Function

    ''' <summary>
    ''' Lists every key under the directory, or under the whole bucket when dir is Nothing, and
    ''' downloads only those LoadKey recognises. Catalog files go to Catalogs and report files go to
    ''' Reports. Every listed key, recognised or not, is passed to AccessiblePaths.
    ''' </summary>
    Friend Overloads Function GetServerInfo(dir As AmazonS3DirectoryLocation) As IRegisteredServerInfo
        Dim client = Me.CreateClient
        Dim keys = Me.ListObjects(client, dir)
        Dim catalogs As New List(Of CatalogDefinition)
        Dim Reports As New List(Of QueryReportDefinition)
        For Each key In keys
            Dim content = Me.LoadKey(key, client)
            Dim catalog = TryCast(content, CatalogDefinition)
            Dim queryReport = TryCast(content, QueryReportDefinition)
            If catalog IsNot Nothing Then
                catalogs.Add(catalog)
            ElseIf queryReport IsNot Nothing Then
                Reports.Add(queryReport)
            End If
        Next
        Return New RegisteredServerInfo With {.Catalogs = catalogs, .Reports = Reports, .AccessiblePaths = keys.ToAccessiblePaths}
    End Function

    ''' <summary>
    ''' Returns Nothing for extensions other than catalog or report, and then the object is never
    ''' downloaded. For key "a/b/f.ext" the Path is ["a","b"]. Guid is read from the file text for
    ''' both types. A catalog takes its Name from the text, while a report takes it from the file
    ''' name without extension.
    ''' </summary>
    Private Function LoadKey(key As String, client As AmazonS3Client) As IServerFile
        Dim uri = key.TryToUri
        Dim type = uri.GetExtension.ToFileExtension
        Dim Content As IServerFile = Nothing
        If type = FileExtensions.Catalog Then
            Content = New CatalogDefinition
        ElseIf type = FileExtensions.Report Then
            Content = New QueryReportDefinition
        End If
        If Content IsNot Nothing Then
            Content.InvariantAddress = Me.CreateFileLocation(key)
            Content.FileName = uri.GetFilename
            Dim atoms = key.Split("/")
            Content.Path = atoms.Take(atoms.Count - 1).ToList
            Dim str = Me.GetString(key, client)
            Content.Guid = str.TryReadProperty(Of String)(NameOf(Content.Guid), Nothing)
            If type = FileExtensions.Catalog Then
                Content.Name = str.TryReadProperty(Of String)("Name", Nothing)
            Else
                Content.Name = uri.GetFileNameWithoutExtension
            End If
        End If
        Return Content
    End Function

    Private Function CreateEngine() As EngineContext
        Return New EngineContext With {.AmazonKey = Me.CurrentCredentials}
    End Function

    ''' <summary>
    ''' When CurrentCredentials is Nothing an empty AmazonKey is used to build the client.
    ''' </summary>
    Private Function CreateClient() As AmazonS3Client
        Return Me.CurrentCredentials.IfIsNull(New AmazonKey).Cast(Of AmazonKey).AmazonS3(Me)
    End Function

    Public Overloads Function GetFiles() As IEnumerable(Of IFileLocation)
        Return Me.GetFiles(Nothing)
    End Function

    Public Overloads Function GetFiles(dir As AmazonS3DirectoryLocation) As IEnumerable(Of IFileLocation)
        Dim client = Me.CreateClient
        Dim keys = Me.ListObjects(client, dir)
        Return keys.CreateFileLocationsFromPaths(Me)
    End Function

    ''' <summary>
    ''' Lazy: requests are sent only as the caller enumerates, and each new enumeration starts again
    ''' from the first page. A Nothing prefix lists the whole bucket. While a response is truncated,
    ''' NextMarker becomes the next request's Marker. Clearing the request ends the loop after the
    ''' last page.
    ''' </summary>
    Private Iterator Function ListObjects(client As AmazonS3Client, dir As AmazonS3DirectoryLocation) As IEnumerable(Of String)
        Dim request As New ListObjectsRequest
        With request
            .BucketName = Me.BucketName
            .Prefix = If(dir Is Nothing, Nothing, dir.Path)
        End With
        Do
            Dim response = client.ListObjects(request)
            For Each entry In response.S3Objects
                Yield entry.Key
            Next
            If response.IsTruncated Then
                request.Marker = response.NextMarker
            Else
                request = Nothing
            End If
        Loop Until request Is Nothing
    End Function

#End Region

End Class
