' Syncs the source directory into an S3 bucket, under Target.Path when one is set. Each override
' builds the object key by prefixing the relative path with Target.Path and converting it to
' forward slashes. It then calls the S3 client the engine supplies for that bucket, and uploads go
' through UploadFileToS3Action.
Imports System.IO
Imports Amazon.S3.Model
Imports ValmeZo
Imports Sydadex.Sql

<SDL("SYNC TO S3"), Category("Amazon Web Services")>
Public Class SyncS3Action
    Inherits SyncAction

    Public Property Target As AmazonS3BucketPath

    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)
        If Target Is Nothing Then Throw New SydadexException(Language.Literals.DestinationAmazonBucketMustBeSpecified)

        If SourceDirectory Is Nothing Then Throw New SydadexException(Language.Literals.FolderToSynchronizeMustBeSpecified)

        MyBase.Invoke(engine, logger)
    End Sub

    Public Overrides Function ReadOnTarget(path As String, engine As EngineContext) As String
        Dim request = New GetObjectRequest With {.BucketName = Target.Bucket.BucketName}
        If Target.Path IsNot Nothing Then
            ' With Target.Path "backups" and path "sub\a.txt", the key becomes
            ' "backups/sub/a.txt".
            path = Target.Path.Combine(path)
        End If
        request.Key = path.ToWebSlashes

        Using response = engine.AmazonS3(Me.Target.Bucket).GetObject(request)
            Using ms = New MemoryStream
                ' The whole object body is buffered in memory before being read as a string; in
                ' this code it is only called for the snapshot file.
                response.ResponseStream.CopyTo(ms)
                Return ms.ReadString
            End Using
        End Using
    End Function

    Public Overrides Function Exists(path As String, engine As EngineContext) As Boolean
        Dim request = New GetObjectMetadataRequest With {.BucketName = Target.Bucket.BucketName}
        If Target.Path IsNot Nothing Then
            path = Target.Path.Combine(path)
        End If
        request.Key = path.ToWebSlashes

        Try
            ' A metadata request avoids downloading the body. Only a not-found response gives
            ' False; other failures propagate.
            engine.AmazonS3(Me.Target.Bucket).GetObjectMetadata(request)
            Return True
        Catch ex As Amazon.S3.AmazonS3Exception When ex.StatusCode = Net.HttpStatusCode.NotFound
            Return False
        End Try
    End Function

    Public Overrides Sub DeleteOnTarget(path As String, engine As EngineContext)
        Dim request = New DeleteObjectRequest With {.BucketName = Target.Bucket.BucketName}
        If Target.Path IsNot Nothing Then
            path = Target.Path.Combine(path)
        End If
        Dim key = path.ToWebSlashes
        request.Key = key

        engine.AmazonS3(Me.Target.Bucket).DeleteObject(request)
    End Sub

    Public Overrides Sub UploadOnTarget(fileInfo As FileInfo, path As String, engine As EngineContext)
        ' Passing Target.Bucket keeps uploads in the same bucket the other overrides query, with
        ' the same prefixed key.
        Dim action = New UploadFileToS3Action With {.File = fileInfo}
        If Target.Path IsNot Nothing Then
            path = Target.Path.Combine(path)
        End If
        action.Bucket = Target.Bucket
        action.Path = path.ToWebSlashes

        action.Execute(engine)
    End Sub
End Class
