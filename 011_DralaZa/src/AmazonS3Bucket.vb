' Represents an S3 bucket as a drive. The constructors get the bucket name and region from a
' virtual-host URL, a path or a plain name, and the bucket's URLs are rebuilt from those two
' values. Reads, deletes, existence checks and listings create a client for each call from the
' current credentials. Uploads, downloads and copies instead build an action object and run it on
' a new engine context that carries the same credentials. The file and directory queries list keys
' page by page under a prefix, make them relative to the directory and turn them into a path tree,
' then map the entries back to location objects that hold this bucket.
Imports System.IO
Imports System.Linq.Enumerable
Imports Amazon.S3
Imports Amazon.S3.Model
Imports ValmeZo
Imports ValmeZo.Config.Common
Imports ValmeZo.Language
Imports Sydadex.Sql
Imports System.Text
Imports System.Web

Public Class AmazonS3Bucket
    Implements IAmazonS3Bucket

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Accepts three host shapes. "b.s3.eu-west-1.amazonaws.com" has five labels, so the bucket is
    ''' "b" and the region is the third label. "b.s3-eu-west-1.amazonaws.com" has four labels, and
    ''' the second one loses its first dash segment, giving "eu-west-1". A three-label host is used
    ''' whole as the bucket name. Any other shape throws.
    ''' </summary>
    Public Sub New(url As Uri)
        Dim bucketData = url.Host.Split(".")
        If bucketData.Count = 5 AndAlso bucketData.ElementAt(1) = "s3" AndAlso bucketData.ElementAt(3) = "amazonaws" AndAlso bucketData.ElementAt(4) = "com" Then
            BucketName = bucketData.First
            Region = bucketData.Skip(2).First
            BucketName = BucketName
            Region = Region
        ElseIf bucketData.Count = 4 AndAlso bucketData.ElementAt(1).StartsWith("s3-") AndAlso bucketData.ElementAt(3) = "com" Then
            BucketName = bucketData.First
            Region = bucketData.ElementAt(1).Split("-").Skip(1).Join("-")
        ElseIf bucketData.Count = 3 Then
            BucketName = url.Host
            Region = AmazonRegions.UsEast1.DescriptionAttribute
        Else
            Throw New SydadexException(String.Format(Literals.UrlNotRecognizedAsAwsS3ValidAddressParameterBetweenParentheses, url.ToString()))
        End If
    End Sub

    ''' <summary>
    ''' Only the host is read, so Region keeps its US East 1 default.
    ''' </summary>
    Public Sub New(path As GenericPathString)
        BucketName = path.Host
    End Sub

    Public Sub New(name As String)
        BucketName = name
    End Sub

    Public Property BucketName As String Implements IAmazonS3Bucket.BucketName
    Public Property Region As String = AmazonRegions.UsEast1.DescriptionAttribute Implements IAmazonS3Bucket.Region

    ''' <summary>
    ''' An empty region gives plain "s3". Otherwise the result is "s3-&lt;region&gt;", the
    ''' four-label form that New(Uri) parses back, as long as the bucket name has no dots.
    ''' </summary>
    Private ReadOnly Property RegionSubdomain As String
        Get
            If Region.IsNullOrEmpty Then
                Return "s3"
            Else
                Return $"s3-{Region}"
            End If
        End Get
    End Property

    ''' <summary>
    ''' Uses the same host as FilesUri, with the https scheme instead of s3.
    ''' </summary>
    Public ReadOnly Property Uri As Uri
        Get
            Return New Uri($"https://{BucketName}.{RegionSubdomain}.amazonaws.com/")
        End Get
    End Property

    Public ReadOnly Property FilesUri As Uri
        Get
            Return New Uri($"s3://{BucketName}.{RegionSubdomain}.amazonaws.com/")
        End Get
    End Property

    ''' <summary>
    ''' Built from Uri, so two buckets with the same name and region share a UniqueName.
    ''' </summary>
    Public ReadOnly Property UniqueName As String Implements IDrive.UniqueName
        Get
            Return Uri.ToString()
        End Get
    End Property

    Public ReadOnly Property Icon16 As Images16 Implements IDrive.Icon16
        Get
            Return Images16.AmazonS3
        End Get
    End Property

    Public ReadOnly Property Icon32 As Images32 Implements IDrive.Icon32
        Get
            Return Images32.AmazonS3
        End Get
    End Property

    Public Property Credentials As IDriveCredentials Implements IDrive.Credentials

    Public Property UseDefaultCredentials As Boolean = True Implements IDrive.UseDefaultCredentials

    ''' <summary>
    ''' Returns Nothing when no environment is configured, because of the null-conditional access.
    ''' </summary>
    Public ReadOnly Property DefaultCredentials As IDriveCredentials Implements IDrive.DefaultCredentials
        Get
            Return Config.Common.Environment?.AmazonKey
        End Get
    End Property

    ''' <summary>
    ''' Each transfer method builds an action and runs it on a fresh engine that holds the current
    ''' credentials.
    ''' </summary>
    Public Sub Download(file As FileInfo, path As PathString)
        Dim action As New DownloadFileFromS3Action With {
            .Bucket = Me,
            .File = file,
            .Path = path
        }
        CreateEngine.Execute(action)
    End Sub

    Public Sub CreateCopy(sourcePath As String, targetPath As String)
        Dim action As New CopyFileFromS3ToS3Action With {
            .Bucket = Me,
            .SourcePath = sourcePath,
            .TargetPath = targetPath
        }
        CreateEngine.Execute(action)
    End Sub

    Public Sub Upload(bytes As Byte(), key As String, permission As S3CannedACL)
        Dim action As New UploadToS3Action(bytes, key, Me, permission)
        CreateEngine.Execute(action)
    End Sub

    Public Sub Upload(file As FileInfo, path As String)
        Dim action As New UploadFileToS3Action With {
            .Bucket = Me,
            .File = file,
            .Path = path
        }
        CreateEngine.Execute(action)
    End Sub

    ''' <summary>
    ''' Throws before any upload if the file is outside baseDir. A Nothing folder is treated as
    ''' empty, so the key is then just the file's path relative to baseDir. The key is returned so
    ''' the caller can find the object later.
    ''' </summary>
    Public Function UploadToFolder(folderName As PathString, file As FileInfo, baseDir As DirectoryInfo) As PathString
        If Not baseDir.Contains(file) Then
            Throw New SydadexException(String.Format(Literals.TheFileNotWithinBaseFolderParameterBetweenParentheses, file.ToString))
        End If
        Dim relativePath As String = file.RelativePathFrom(baseDir)
        Dim longKey As PathString = folderName.IfIsNull(String.Empty).Combine(relativePath).ToWebSlashes()
        Upload(file, longKey)
        Return longKey
    End Function

    Public Function GetString(key As String) As String
        Return GetStream(key).GetString()
    End Function

    Private Function GetString(key As String, client As AmazonS3Client) As String
        Return GetStream(key, client).GetString()
    End Function

    ''' <summary>
    ''' The whole object is copied into memory before the client and the response stream are
    ''' disposed, so the returned array does not depend on either.
    ''' </summary>
    Public Function GetBytes(key As String) As Byte()
        Dim memoryStream As MemoryStream = New MemoryStream()
        Using client = CreateClient(), stream = GetStream(key, client)
            stream.CopyTo(memoryStream)
        End Using
        Return memoryStream.ToArray()
    End Function

    ''' <summary>
    ''' The caller owns the returned response stream and must dispose it.
    ''' </summary>
    Public Function GetStream(key As String) As Stream
        Return GetStream(key, CreateClient())
    End Function

    Private Function GetStream(key As String, client As AmazonS3Client) As Stream
        ' A Nothing key fails here before any request is sent. An empty key is passed through to
        ' the service.
        If key Is Nothing Then
            Throw New ArgumentNullException(NameOf(key))
        End If
        Dim requestObject = New GetObjectRequest With {
            .BucketName = BucketName,
            .Key = key
        }
        Return client.GetObject(requestObject).ResponseStream()
    End Function

    ''' <summary>
    ''' The key is the path converted with ToWebSlashes.
    ''' </summary>
    Public Sub Delete(path As PathString)
        Dim deleteRequest As DeleteObjectRequest = New DeleteObjectRequest With {
            .BucketName = BucketName,
            .Key = path.ToWebSlashes
        }
        CreateClient.DeleteObject(deleteRequest)
    End Sub

    ''' <summary>
    ''' Any failure, such as a network, credential or bucket error, comes back as False, the same as
    ''' a missing key. Call FileExistsWithException to see the error.
    ''' </summary>
    Public Function FileExists(key As String) As Boolean
        Try
            Return FileExistsWithException(key)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function FileExistsWithException(key As String) As Boolean
        Dim client = CreateClient()
        Dim queryRequest = New ListObjectsRequest With {
            .BucketName = BucketName,
            .Prefix = key,
            .MaxKeys = 1}
        ' Requests at most one key that starts with key. Keys are listed in order, so an exact key
        ' comes first; the result is True for that key or a key below it as a folder (or the root).
        Dim found = client.ListObjects(queryRequest).S3Objects.FirstOrDefault()?.Key
        ' Example: key "docs" matches the keys "docs" and "docs/a.txt" but not "docs2.txt". A key
        ' that ends in "/" is trimmed first, so "docs/" also matches "docs/a.txt". An empty key is
        ' True as soon as the bucket has any object.
        Return found IsNot Nothing AndAlso (String.IsNullOrEmpty(key) OrElse found = key OrElse found.StartsWith(key.TrimEnd("/"c) & "/"))
    End Function

    ''' <summary>
    ''' Returns Write for every key. This is why UpdateReadOnlyState leaves files writable unless it
    ''' throws.
    ''' </summary>
    Public Function FilePermission(key As String) As AccessType
        Return AccessType.Write
    End Function

#Region "Files"

    Public Function CreateFileLocation(path As String) As IFileLocation Implements IDrive.CreateFileLocation
        Return New AmazonS3FileLocation(Me, path)
    End Function

#End Region

#Region "Directories"

    Public Function CreateDirectoryLocation(path As String) As IDirectoryLocation Implements IDrive.CreateDirectoryLocation
        Return New AmazonS3DirectoryLocation(Me, path)
    End Function

#End Region

#Region "Locations"

    Public Function FilePathFromLocation(location As ILocation) As String Implements IDrive.FilePathFromLocation
        ' Returns Nothing for any location that is not an S3 location.
        Return If(TypeOf location Is AmazonS3LocationBase, location.Cast(Of AmazonS3LocationBase).Path, Nothing)
    End Function



#End Region

#Region "Engine"

    Private Function CreateEngine() As EngineContext
        Return New EngineContext() With {
            .AmazonKey = Me.CurrentCredentials()
        }
    End Function

    Private Function CreateClient() As AmazonS3Client
        ' Falls back to a new AmazonKey when there are no current credentials, then builds the
        ' client from that key for this bucket.
        Return Me.CurrentCredentials().IfIsNull(New AmazonKey()).Cast(Of AmazonKey).AmazonS3(Me)
    End Function

#End Region

#Region "Get files or directories"

    ''' <summary>
    ''' Lazily yields keys without a leading slash. A Nothing dir sends no prefix, so every key is
    ''' listed. The client must stay usable for as long as the sequence is enumerated.
    ''' </summary>
    Private Iterator Function ListObjects(client As AmazonS3Client, dir As AmazonS3DirectoryLocation) As IEnumerable(Of String)
        Dim request = New ListObjectsRequest With {
            .BucketName = BucketName,
            .Prefix = dir?.Path
        }
        Do While request IsNot Nothing
            Dim response = client.ListObjects(request)

            For Each obj In response.S3Objects
                Yield obj.Key.TrimStartingSlash()
            Next

            ' When the page is truncated, the next request starts after NextMarker. If the service
            ' gives none, it starts after the last key of this page.
            If response.IsTruncated Then
                request.Marker = If(response.NextMarker, response.S3Objects.LastOrDefault()?.Key)
            Else
                request = Nothing
            End If
        Loop
    End Function

    Public Function GetFiles() As IEnumerable(Of IFileLocation) Implements IAmazonS3Bucket.GetFiles
        ' The root directory has an empty path, so every key in the bucket is considered.
        Return GetFiles(New AmazonS3DirectoryLocation(Me, String.Empty))
    End Function

    ''' <summary>
    ''' The pattern is tested on the full key, before the directory prefix is removed. A key equal
    ''' to the directory path gives an empty relative path and is dropped. Example: with dir
    ''' "docs/", the key "docs/a/b.txt" becomes "a/b.txt", goes into the tree and comes back as
    ''' dir.Combine("a/b.txt"). TopDirectoryOnly builds a top-level-only tree.
    ''' </summary>
    Public Function GetFiles(dir As AmazonS3DirectoryLocation, Optional pattern As String = Nothing, Optional mode As SearchOption = SearchOption.AllDirectories) As IEnumerable(Of IFileLocation)
        Return ListObjects(CreateClient, dir) _
              .Where(Function(path) path.MatchWildCards(pattern)).ToList _
              .Select(Function(path) New With {path, .relativePath = path.Substring(dir.Path.Length)}) _
              .Where(Function(a) a.relativePath.IsNotNullOrEmpty) _
              .Select(Function(a) a.relativePath).ToList.ToAccessiblePath(mode = SearchOption.TopDirectoryOnly).Items.AllFiles().Select(Function([file]) dir.Combine([file].FullPath)).ToList
    End Function

    Public Function GetDirectories(dir As AmazonS3DirectoryLocation) As IEnumerable(Of IDirectoryLocation)
        ' Uses the same relative keys as GetFiles, always builds a top-level-only tree, keeps the
        ' non-file items and maps them through CombineDirectory, so each result path ends in "/".
        Return ListObjects(CreateClient, dir).ToList _
              .Select(Function(path) New With {path, .relativePath = path.Substring(dir.Path.Length)}) _
              .Where(Function(a) a.relativePath.IsNotNullOrEmpty) _
              .Select(Function(a) a.relativePath).ToList.ToAccessiblePath(True).Items.AllItems _
              .Where(Function(item) Not item.IsFile) _
              .Select(Function(item) dir.CombineDirectory(item.FullPath)).ToList
    End Function

    Public Function GenerateAccessiblePath(dir As AmazonS3DirectoryLocation) As AccessiblePath
        ' Builds a full tree from the keys as listed, which keeps the directory prefix.
        Return ListObjects(CreateClient, dir).ToAccessiblePath(False)
    End Function

#End Region

End Class

''' <summary>
''' Pairs a bucket with a path inside it. The name constructor gives a bucket with the default
''' region.
''' </summary>
<SDL("AMAZON BUCKET PATH")>
Public Class AmazonS3BucketPath

    Public Property Bucket As AmazonS3Bucket

    Public Property Path As PathString

    Public Sub New()

    End Sub

    Public Sub New(bucketName As String)
        Bucket = New AmazonS3Bucket(bucketName)
    End Sub

    Public Sub New(b As AmazonS3Bucket)
        Bucket = b
    End Sub

End Class
