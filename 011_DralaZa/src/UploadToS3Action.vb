' Puts either a local file or an in-memory byte array into an S3 bucket under Key, with the chosen
' canned ACL and reduced-redundancy storage. Each constructor sets one of the two sources. Invoke
' uses File when it is set and otherwise FileContent, and logs the size before the upload.
Imports System.IO
Imports Amazon.S3
Imports Amazon.S3.Model
Imports ValmeZo
Imports Sydadex.Sql

Public Class UploadToS3Action
    Inherits EngineAction

    ''' <summary>
    ''' These are shared, mutable fields, so reassigning them changes the ACL for every later upload
    ''' that reads them.
    ''' </summary>
    Public Shared PublicReadACL As S3CannedACL = S3CannedACL.PublicRead
    ''' <summary>
    ''' The private default gives the bucket owner full control and grants no public read.
    ''' </summary>
    Public Shared PrivateACL As S3CannedACL = S3CannedACL.BucketOwnerFullControl

    Public Property Bucket As AmazonS3Bucket

    Public Property [Key] As String

    Public Property [File] As FileInfo

    Public Property FileContent As Byte()

    ''' <summary>
    ''' This initializer is overwritten by the permission passed to either constructor.
    ''' </summary>
    Public Property CannedACL As S3CannedACL = PrivateACL

    Friend Sub New(file As FileInfo, [key] As String, bucket As AmazonS3Bucket, permission As S3CannedACL)
        Me.File = file
        Me.Key = [key]
        Me.Bucket = bucket
        Me.CannedACL = permission
    End Sub

    Friend Sub New(bytes As Byte(), [key] As String, bucket As AmazonS3Bucket, permission As S3CannedACL)
        Me.FileContent = bytes
        Me.Key = [key]
        Me.Bucket = bucket
        Me.CannedACL = permission
    End Sub

    Protected Overrides Sub Invoke(ByVal engine As EngineContext, logger As SydadexLogger)
        If Me.Bucket Is Nothing Then
            Throw New SydadexException(Language.Literals.DestinationBucketMustBeSpecified)
        End If
        Dim request = New PutObjectRequest With
        {
             .BucketName = Bucket.BucketName,
             .Key = [Key],
             .StorageClass = S3StorageClass.ReducedRedundancy,
             .CannedACL = CannedACL
        }
        ' File takes precedence; without it, FileContent must be non-null, or the MemoryStream
        ' constructor throws.
        If [File] IsNot Nothing Then
            request.FilePath = [File].FullName
            ' Refresh updates the cached Length so the logged size is current.
            [File].Refresh()
            ' CInt rounds the KB figure to a whole number, e.g. 1536 bytes logs as 2.
            logger.WriteLine(String.Format(Language.Literals.UploadToParameterOfParameterBetweenParenthesesStartsParenthesesParameterKb, Bucket.Uri.ToString(), [File].FullName, CInt([File].Length / 1024)))
        Else
            request.InputStream = New MemoryStream(FileContent)
            ' Here the size is not rounded, so 1536 bytes logs as 1.5.
            logger.WriteLine(String.Format(Language.Literals.UploadToParameterInThePathParameterBetweenParenthesesStartsParenthesesParameterKb, Bucket.BucketName, [Key], FileContent.Length / 1024))
        End If
        engine.AmazonS3(Bucket).PutObject(request)
        logger.WriteLine(Language.Literals.UploadCompleted)
    End Sub

End Class
