' Represents a folder in an S3 bucket as a key prefix held in Path. Combining it with a name
' yields child file or folder locations in the same bucket, and listing or server-info requests go
' to the bucket with this location as the prefix. A URL can seed both the bucket, parsed from the
' host, and the prefix, taken from the URL path.
Imports System.IO
Imports Amazon.S3.Transfer
Imports ValmeZo
Imports Sydadex.Sql
Imports ns = Sydadex.Sql

<ns.SDL("AMAZON S3 DIRECTORY LOCATION")>
Public Class AmazonS3DirectoryLocation : Inherits AmazonS3LocationBase : Implements IAmazonS3DirectoryLocation

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' The leading slash is removed from the URL path so that the prefix matches S3 keys, which
    ''' carry no leading slash.
    ''' </summary>
    Public Sub New(uri As Uri)
        Me.Path = uri.PathAndQuery.TrimStart("/"c)
        Me.Bucket = New AmazonS3Bucket(uri)
    End Sub

    Public Sub New(bucket As IAmazonS3Bucket)
        Me.Bucket = bucket
    End Sub

    Public ReadOnly Property DirectoryName As String Implements IDirectoryLocation.DirectoryName
        Get
            Return Me.Name
        End Get
    End Property

    Public Sub Create() Implements IDirectoryLocation.Create

    End Sub

    ''' <summary>
    ''' Builds the child key as Path and filePath joined by exactly one slash, with any leading
    ''' slash removed from the result.
    ''' </summary>
    Public Function Combine(filePath As String) As IFileLocation Implements IDirectoryLocation.Combine
        Dim key = "{0}/{1}".Formato(Me.Path.TrimFinalSlash, filePath.TrimStartingSlash).TrimStartingSlash
        Return New AmazonS3Location(Me.Bucket, key)
    End Function

    Public Function CombineDirectory(directoryPath As String) As IDirectoryLocation Implements IDirectoryLocation.CombineDirectory
        ' The key always ends with "/", so existence checks and listings treat it as a folder
        ' prefix rather than a file name.
        Dim key = "{0}/{1}/".Formato(Me.Path.TrimFinalSlash, directoryPath.TrimStartingSlash.TrimFinalSlash())
        Return New AmazonS3DirectoryLocation With {.Bucket = Me.Bucket, .Path = key}
    End Function

    Public Function GetFiles() As IEnumerable(Of IFileLocation) Implements IDirectoryLocation.GetFiles
        Return Me.Bucket.GetFiles(Me)
    End Function

    Public Function GetServerInfo() As IRegisteredServerInfo Implements IDirectoryLocation.GetServerInfo
        Return Me.Bucket.GetServerInfo(Me)
    End Function

    ''' <summary>
    ''' Excluded from serialization because it is derived from Bucket and Path.
    ''' </summary>
    <ns.NoSerialize>
    Public ReadOnly Property AbsoluteUri As Uri
        Get
            Return Me.Bucket.Uri.CombineUrl(Me.Path)
        End Get
    End Property

    Public ReadOnly Property Drive As common.IDrive Implements IRegisteredServerLocation.Drive
        Get
            Return Me.Bucket
        End Get
    End Property

End Class
