' Copies an object from SourcePath to TargetPath inside one S3 bucket, using the client the engine
' supplies for that bucket.
Imports Amazon.S3
Imports Amazon.S3.Model
Imports ValmeZo
Imports Sydadex.Sql

Public Class CopyFileFromS3ToS3Action
    Inherits EngineAction

    Public Property Bucket As AmazonS3Bucket

    Public Property SourcePath As String

    Public Property TargetPath As String

    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)
        ' The source and destination bucket are the same, and the copy is stored with reduced
        ' redundancy and made publicly readable.
        Dim request = New CopyObjectRequest With
        {
            .DestinationBucket = Bucket.BucketName,
            .SourceBucket = Bucket.BucketName,
            .SourceKey = Me.SourcePath,
            .DestinationKey = Me.TargetPath,
            .StorageClass = S3StorageClass.ReducedRedundancy,
            .CannedACL = S3CannedACL.PublicRead
        }
        engine.AmazonS3(Bucket).CopyObject(request)
        logger.WriteLine(Language.Literals.FileCopied)
    End Sub

    Public Overrides Function ToString() As String
        Return $"Copy to S3 ({TargetPath})"
    End Function

End Class
