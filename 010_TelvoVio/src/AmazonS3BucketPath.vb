' Pairs a bucket with a path inside it; the name constructor builds the bucket from the bucket
' name alone.
Imports ns = Sydadex.Sql

<ns.SDL("AMAZON BUCKET PATH")>
Public Class AmazonS3BucketPath

    Public Property Bucket As AmazonS3Bucket

    Public Property Path As Common.PathString

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(bucketName As String)
        Me.Bucket = New AmazonS3Bucket(bucketName)
    End Sub

    Public Sub New(b As AmazonS3Bucket)
        Me.Bucket = b
    End Sub

End Class
