' Synchronizes a folder to an Amazon S3 bucket by overriding the SyncAction hooks. Invoke requires
' Target and SourceDirectory to be set before it hands control to the base class. Every hook turns
' a relative path into an object key the same way: it prefixes Target.Path when one is set,
' converts to web slashes, and sends the request through the engine's S3 client for Target.Bucket.
Imports Amazon.S3.Model
Imports ValmeZo
Imports Sydadex.Sql

<Sql.CategoryAttribute("Amazon Web Services"), SDL("SYNC TO S3")>
Public Class SyncS3Action
    Inherits SyncAction

    Public Property Target As AmazonS3BucketPath

    Protected Overrides Sub Invoke(engine As ValmeZo.EngineContext, logger As ValmeZo.SydadexLogger)
        ' Validating here lets the hooks dereference Target without their own null checks.
        If Me.Target Is Nothing Then
            Throw New Sql.SydadexException(Common.Language.Literals.DestinationAmazonBucketMustBeSpecified)
        End If

        If Me.SourceDirectory Is Nothing Then
            Throw New Sql.SydadexException(Common.Language.Literals.FolderToSynchronizeMustBeSpecified)
        End If

        MyBase.Invoke(engine, logger)
    End Sub

    ''' <summary>
    ''' Downloads the whole object into a memory stream and decodes it with ReadString, so the full
    ''' content is buffered.
    ''' </summary>
    Friend Overrides Function ReadOnTarget(path As String, engine As EngineContext) As String
        Dim request = New GetObjectRequest With {
            .BucketName = Me.Target.Bucket.BucketName
        }

        If Me.Target.Path IsNot Nothing Then
            ' Without a Target.Path, the relative path is used directly as the key under the
            ' bucket root.
            path = Me.Target.Path.Combine(path)
        End If

        request.Key = path.ToWebSlashes()

        Using response = engine.AmazonS3(Me.Target.Bucket).GetObject(request)
            Using memory = New IO.MemoryStream()
                response.ResponseStream.CopyTo(memory)

                Return memory.ReadString
            End Using
        End Using
    End Function

    Friend Overrides Function Exists(path As String, engine As EngineContext) As Boolean
        ' A metadata request checks for the object without downloading its body.
        Dim request = New GetObjectMetadataRequest With {
            .BucketName = Me.Target.Bucket.BucketName
        }

        If Me.Target.Path IsNot Nothing Then
            path = Me.Target.Path.Combine(path)
        End If

        request.Key = path.ToWebSlashes()

        ' Only a not-found response from the metadata request gives False; other failures propagate.
        Try
            engine.AmazonS3(Me.Target.Bucket).GetObjectMetadata(request)

            Return True
        Catch ex As Amazon.S3.AmazonS3Exception When ex.StatusCode = System.Net.HttpStatusCode.NotFound
            Return False
        End Try
    End Function

    Friend Overrides Sub DeleteOnTarget(path As String, engine As EngineContext)
        Dim request = New DeleteObjectRequest With {
            .BucketName = Me.Target.Bucket.BucketName
        }

        If Me.Target.Path IsNot Nothing Then
            path = Me.Target.Path.Combine(path)
        End If

        request.Key = path.ToWebSlashes()

        ' Delete uses the same key mapping as read and upload, so all operations address the same
        ' object.
        engine.AmazonS3(Me.Target.Bucket).DeleteObject(request)
    End Sub

    Friend Overrides Sub UploadOnTarget(fileInfo As IO.FileInfo, path As String, engine As EngineContext)
        ' Uploads through UploadFileToS3Action, executed with the same engine, instead of a direct
        ' S3 call.
        Dim uploadAction = New UploadFileToS3Action With {
            .File = fileInfo
        }

        If Me.Target.Path IsNot Nothing Then
            path = Me.Target.Path.Combine(path)
        End If

        uploadAction.Bucket = Me.Target.Bucket
        uploadAction.Path = path.ToWebSlashes()

        uploadAction.Execute(engine)
    End Sub
End Class
