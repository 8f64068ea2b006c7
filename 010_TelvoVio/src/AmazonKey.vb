' Holds a named set of S3 credentials and builds an AmazonS3Client for a bucket, with anonymous or
' key-pair credentials and the bucket's region as endpoint.
Imports Amazon.Runtime
Imports Amazon.S3
Imports ValmeZo
Imports Sydadex.Sql

Public Class AmazonKey
    Implements IAmazonKey

    Public Property UseAnonymousAccess As Boolean Implements IAmazonKey.UseAnonymousAccess

    Public Property Name As String Implements IAmazonKey.Name

    Public Property AccessKey As String Implements IAmazonKey.AccessKey

    Public Property SecretKey As String Implements IAmazonKey.SecretKey

    Friend Function AmazonS3(bucket As IAmazonS3Bucket) As AmazonS3Client
        ' The null-conditional check throws when either the bucket or its Region is Nothing, so
        ' the Region uses below are never null.
        If bucket?.Region Is Nothing Then Throw New SydadexException(Language.Literals.BucketRegionMustBeSpecified)
        If UseAnonymousAccess Then
            Return New AmazonS3Client(New AnonymousAWSCredentials, bucket.Region.ToRegionEndpoint)
        Else
            Return New AmazonS3Client(AccessKey, SecretKey, bucket.Region.ToRegionEndpoint)
        End If
    End Function

End Class
