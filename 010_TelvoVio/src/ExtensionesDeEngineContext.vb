' Builds an Amazon S3 client for a bucket from the engine's Amazon key, using a new AmazonKey when
' the engine has none.
Imports ValmeZo
Imports Sydadex.Sql

Public Module ExtensionesDeEngineContext

    Friend Function AmazonS3(engine As EngineContext, bucket As IAmazonS3Bucket) As Amazon.S3.AmazonS3Client
        Return ValidAmazonKey(engine).AmazonS3(bucket)
    End Function

    Private Function ValidAmazonKey(engine As EngineContext) As AmazonKey
        Return engine.AmazonKey.IfIsNull(New AmazonKey).Cast(Of AmazonKey)
    End Function

End Module
