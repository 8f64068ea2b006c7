' Downloads one S3 object to a local file, creating the target folder and removing any existing
' file first, then streaming the response body to disk.
Imports System.IO
Imports Amazon.S3
Imports Amazon.S3.Model
Imports ValmeZo
Imports Sydadex.Sql

Public Class DownloadFileFromS3Action
    Inherits EngineAction

    Public Property Bucket As AmazonS3Bucket

    Public Property File As FileInfo

    Public Property Path As String

    Protected Overrides Sub Invoke(ByVal engine As EngineContext, logger As SydadexLogger)
        'Si no existe le crea el directorio destino
        Me.File.Directory.CreateIfNotExists
        'si ya existe el archivo de destino lo elimina
        Me.File.DeleteIfExists
        ' The old file is already deleted at this point, so a failed request leaves no file
        ' behind.
        Dim request = New GetObjectRequest With
        {
            .BucketName = Bucket.BucketName,
            .Key = Me.Path
        }
        logger.WriteLine(String.Format(Language.Literals.DownloadOfParameterIntoParameterBetweenQuotesStarts, Me.Bucket.Uri.ToString, Me.File.FullName))
        Using response = engine.AmazonS3(Me.Bucket).GetObject(request)
            ' CInt rounds half to even, e.g. 1536 bytes is 1.5 KB and logs as 2.
            logger.WriteLine(String.Format(Language.Literals.FileSizeParameterKb, CInt(response.ContentLength / 1024)))
            ' The response stream is copied into a newly created file, and both are disposed when
            ' done.
            Using stream As FileStream = System.IO.File.Create(Me.File.FullName)
                response.ResponseStream.CopyTo(stream)
            End Using
        End Using
        logger.WriteLine(Language.Literals.DownloadComplete)
    End Sub

End Class
