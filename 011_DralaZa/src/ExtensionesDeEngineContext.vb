' Builds an S3 client for a bucket from the engine's Amazon key.
Imports ValmeZo
Imports Sydadex.Sql
Public Module ExtensionesDeEngineContext

    <Runtime.CompilerServices.Extension>
    Friend Function AmazonS3(engine As EngineContext, bucket As IAmazonS3Bucket) As Amazon.S3.AmazonS3Client
        Return ValidAmazonKey(engine).AmazonS3(bucket)
    End Function

    Private Function ValidAmazonKey(engine As EngineContext) As AmazonKey
        ' When the engine has no key, a new default AmazonKey is used.
        Return engine.AmazonKey.IfIsNull(New AmazonKey).Cast(Of AmazonKey)()
    End Function

End Module
