' Holds an AWS key pair and turns it into SDK objects: an S3 client for a bucket's region, or
' credentials for other clients such as AmazonQueueSQS. When UseAnonymousAccess is set, both paths
' ignore the key pair. AccessKey and SecretKey also serve as the user and password of
' IDriveCredentials.
Imports ValmeZo
Imports Sydadex.Sql

Public Class AmazonKey
    Implements IAmazonKey

    Public Property UseAnonymousAccess As Boolean Implements IAmazonKey.UseAnonymousAccess
    Public Property Name As String Implements IAmazonKey.Name
    Public Property AccessKey As String Implements IAmazonKey.AccessKey, IDriveCredentials.User
    Public Property SecretKey As String Implements IAmazonKey.SecretKey, IDriveCredentials.Password

    Friend Function AmazonS3(bucket As IAmazonS3Bucket) As Amazon.S3.AmazonS3Client
        ' A missing bucket or a missing region stops here with a SydadexException, before any
        ' client is built.
        If bucket?.Region Is Nothing Then Throw New SydadexException(Language.Literals.BucketRegionMustBeSpecified)

        ' Credentials below honours this flag in the same way. It builds basic credentials from
        ' the key pair only when anonymous access is off.
        If UseAnonymousAccess Then
            Return New Amazon.S3.AmazonS3Client(New Amazon.Runtime.AnonymousAWSCredentials, TelvoVio.ExtensionesDeString.ToRegionEndpoint(bucket.Region))
        Else
            Return New Amazon.S3.AmazonS3Client(AccessKey, SecretKey, TelvoVio.ExtensionesDeString.ToRegionEndpoint(bucket.Region))
        End If
    End Function

    Function Credentials() As Amazon.Runtime.AWSCredentials
        If UseAnonymousAccess Then Return New Amazon.Runtime.AnonymousAWSCredentials
        ' This is the credentials path that AmazonQueueSQS uses when it is given a key.
        Return New Amazon.Runtime.BasicAWSCredentials(Me.AccessKey, Me.SecretKey)
    End Function

End Class
