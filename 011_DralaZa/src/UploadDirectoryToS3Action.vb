' Uploads every file under a local directory tree to S3, with one UploadFileToS3Action per file.
' The S3 key is the file's relative path, prefixed by the bucket path when one is given. Invoke
' rejects a missing bucket, a missing directory or a directory that does not exist, then runs the
' sub-actions that CreateActions yields.
Imports System.IO
Imports Amazon.S3
Imports ValmeZo
Imports Sydadex.Sql

<SDL("UPLOAD DIRECTORY TO S3")>
<Category("Amazon Web Services")>
Public Class UploadDirectoryToS3Action
    Inherits EngineAction

    Public Property Bucket As AmazonS3BucketPath

    Public Property Directory As DirectoryInfo

    Protected Overrides Sub Invoke(ByVal engine As EngineContext, logger As SydadexLogger)
        If Me.Bucket Is Nothing Then
            Throw New SydadexException(Language.Literals.S3BucketWhereUploadDirectoryMustBeSpecified)
        End If
        If Me.Directory Is Nothing Then
            Throw New SydadexException(Language.Literals.DirectoryToUploadMustBeDefined)
        End If
        If Not Me.Directory.ExistsNow Then
            Throw New SydadexException(String.Format(Language.Literals.TheDirectoryDoesNotExistsParameterBetweenParentheses, Me.Directory.FullName))
        End If
        ' Counting SubActions here relies on the directory checks above having passed.
        logger.WriteLine(String.Format(Language.Literals.UploadOfParameterFilesStarts, Me.SubActions.Count), MessageStyleEnum.Informative)
        Me.SubActions.Execute(engine)
        logger.WriteLine(Language.Literals.UploadCompleted)
    End Sub

    Protected Overrides Iterator Function CreateActions() As IEnumerable(Of EngineAction)
        ' "*.*" is applied across all subdirectories.
        For Each file As FileInfo In Me.Directory.GetFilesAllDirectories("*.*")
            Dim relativePath = Me.Directory.RelativePath(file)
            ' The bucket path, when present, is combined in front of the relative path.
            If Me.Bucket?.Path IsNot Nothing Then
                relativePath = Me.Bucket.Path.Combine(relativePath)
            End If
            ' PublicRead is left at False, so each file is uploaded with the private ACL.
            Yield New UploadFileToS3Action() With
            {
                .File = file,
                .Bucket = Me.Bucket?.Bucket,
                .Path = relativePath.ToWebSlashes
            }
        Next
    End Function

End Class
