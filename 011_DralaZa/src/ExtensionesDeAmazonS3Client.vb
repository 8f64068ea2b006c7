''' <summary>
''' Gives AmazonS3Client blocking versions of its async object operations. Each one waits on the
''' task, which wraps any failure in an AggregateException. The catch rethrows whatever
''' RelevantException returns in place of the wrapper.
''' </summary>
Module ExtensionesDeAmazonS3Client

    <Runtime.CompilerServices.Extension>
    Public Function GetObject(client As Amazon.S3.AmazonS3Client, req As Amazon.S3.Model.GetObjectRequest) As Amazon.S3.Model.GetObjectResponse
        Try
            ' Reading .Result blocks the calling thread until the download response is ready.
            Return client.GetObjectAsync(req).Result
        Catch e As AggregateException
            Throw Sydadex.Sql.RelevantException(e)
        End Try
    End Function

    <Runtime.CompilerServices.Extension>
    Public Function ListObjects(client As Amazon.S3.AmazonS3Client, req As Amazon.S3.Model.ListObjectsRequest) As Amazon.S3.Model.ListObjectsResponse
        Try
            ' Returns a single ListObjects response, exactly as the async call returned it.
            Return client.ListObjectsAsync(req).Result
        Catch e As AggregateException
            Throw Sydadex.Sql.RelevantException(e)
        End Try
    End Function

    <Runtime.CompilerServices.Extension>
    Public Sub PutObject(client As Amazon.S3.AmazonS3Client, req As Amazon.S3.Model.PutObjectRequest)
        Try
            ' Wait() blocks until the upload finishes; the response is discarded.
            client.PutObjectAsync(req).Wait()
        Catch e As AggregateException
            Throw Sydadex.Sql.RelevantException(e)
        End Try
    End Sub

    <Runtime.CompilerServices.Extension>
    Public Sub GetObjectMetadata(client As Amazon.S3.AmazonS3Client, req As Amazon.S3.Model.GetObjectMetadataRequest)
        Try
            ' The metadata response is discarded, so a caller learns only whether the request
            ' succeeded or threw.
            client.GetObjectMetadataAsync(req).Wait()
        Catch e As AggregateException
            Throw Sydadex.Sql.RelevantException(e)
        End Try
    End Sub

    <Runtime.CompilerServices.Extension>
    Public Sub DeleteObject(client As Amazon.S3.AmazonS3Client, req As Amazon.S3.Model.DeleteObjectRequest)
        Try
            ' Blocks until the delete finishes and exposes no response.
            client.DeleteObjectAsync(req).Wait()
        Catch e As AggregateException
            Throw Sydadex.Sql.RelevantException(e)
        End Try
    End Sub

    <Runtime.CompilerServices.Extension>
    Public Sub CopyObject(client As Amazon.S3.AmazonS3Client, req As Amazon.S3.Model.CopyObjectRequest)
        Try
            ' Blocks until the copy finishes and exposes no response.
            client.CopyObjectAsync(req).Wait()
        Catch e As AggregateException
            Throw Sydadex.Sql.RelevantException(e)
        End Try
    End Sub

End Module
