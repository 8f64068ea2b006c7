' Represents a key prefix in an S3 bucket as a directory. It can be built from a path, from a full
' bucket URL (bucket and region from the host, prefix from the URL path) or from a bucket and a
' prefix. Listings are forwarded to the bucket. Combine and CombineDirectory join parts with
' exactly one slash and leave no leading slash, matching the keys the bucket lists.
Imports System.IO
Imports ValmeZo
Imports ValmeZo.Language
Imports Sydadex.Sql

<SDL("AMAZON S3 DIRECTORY LOCATION")>
Public Class AmazonS3DirectoryLocation
    Inherits AmazonS3LocationBase
    Implements IAmazonS3DirectoryLocation

    Public Sub New()
    End Sub

    Public Sub New(path As GenericPathString)
        Me.New(path.ToString.ToAbsoluteUri)
    End Sub

    Public Sub New(uri As Uri)
        ' PathAndQuery keeps the leading slash of the URL path, for example "/docs/".
        Me.New(New AmazonS3Bucket(uri), uri.PathAndQuery)
    End Sub

    Public Sub New(bucket As AmazonS3Bucket, path As String)
        MyBase.New(bucket, path)
    End Sub

    Public Sub New(bucket As IAmazonS3Bucket)
        ' Path is left unset here.
        Me.Bucket = bucket
    End Sub

    Public ReadOnly Property DirectoryName As String Implements IAmazonS3DirectoryLocation.DirectoryName
        Get
            Return Name
        End Get
    End Property

    ''' <summary>
    ''' No request is sent. In S3 a prefix exists once any key under it is written.
    ''' </summary>
    Public Sub Create() Implements IDirectoryLocation.Create

    End Sub

    Public Function Combine(filePath As String) As IFileLocation Implements IDirectoryLocation.Combine
        ' Example: the path "docs/" with "/a.txt" gives "docs/a.txt". The root path "" with
        ' "a.txt" gives "/a.txt", which is trimmed to "a.txt".
        Dim Path = $"{Me.Path.TrimFinalSlash()}/{filePath.TrimStartingSlash}".TrimStartingSlash()
        Return New AmazonS3FileLocation(Bucket, Path)
    End Function

    Public Function CombineDirectory(directoryPath As String) As IDirectoryLocation Implements IDirectoryLocation.CombineDirectory
        ' The result always ends in "/". For example, "docs/" with "sub" gives "docs/sub/", and
        ' the root with "sub" gives "sub/".
        Dim Path = $"{Me.Path.TrimFinalSlash}/{directoryPath.TrimStartingSlash.TrimFinalSlash}/".TrimStartingSlash()
        Return New AmazonS3DirectoryLocation With {
            .Bucket = Bucket,
            .Path = Path
        }
    End Function

    Public Function GetFiles(pattern As String, mode As SearchOption) As IEnumerable(Of IFileLocation) Implements IDirectoryLocation.GetFiles
        Return Bucket.GetFiles(Me, pattern, mode)
    End Function

    Public Function GetDirectories() As IEnumerable(Of IDirectoryLocation) Implements IDirectoryLocation.GetDirectories
        Return Bucket.GetDirectories(Me)
    End Function

    Public Function GenerateAccessiblePath() As AccessiblePath Implements IDirectoryLocation.GenerateAccessiblePath
        Return Bucket.GenerateAccessiblePath(Me)
    End Function

    <NoSerialize>
    Public ReadOnly Property AbsoluteUri As Uri
        Get
            Return Bucket.Uri.CombineUrl(Path)
        End Get
    End Property

    Public ReadOnly Property Drive As IDrive Implements IDirectoryLocation.Drive
        Get
            Return Bucket
        End Get
    End Property

End Class
