' Uploads one file to S3 by building an UploadToS3Action and executing it through the engine. It
' chooses the public-read ACL or the shared private ACL from PublicRead.
Imports System.IO
Imports Amazon.S3
Imports ValmeZo
Imports Sydadex.Sql

<SDL("UploadFileToS3Action")>
<Category("Amazon Web Services")>
Public Class UploadFileToS3Action
    Inherits EngineAction

    Public Property Bucket As AmazonS3Bucket

    Public Property [File] As FileInfo

    Public Property Path As PathString

    Public Property PublicRead As Boolean = False

    Private ReadOnly Property Permission As S3CannedACL
        Get
            If PublicRead Then
                Return S3CannedACL.PublicRead
            Else
                Return UploadToS3Action.PrivateACL
            End If
        End Get
    End Property

    Protected Overrides Sub Invoke(ByVal engine As EngineContext, logger As SydadexLogger)
        ' The key is the path after ToWebSlashes, and the inner action runs through Execute as an
        ' action in its own right.
        Call New UploadToS3Action([File], CStr(Path.ToWebSlashes), Bucket, Permission).Execute(engine)
    End Sub

    Public Overrides Function ToString() As String
        Return $"Upload to S3 ({Path})"
    End Function

End Class
