' Describes where a restore finds its backup, either a local directory or an S3 bucket path, and
' finds the newest dated backup in the directory. LastBackupFile walks back one day at a time from
' today, asking BackupDatabaseAction.GetFilename for the expected file name of each date.
Imports System.IO
Imports ValmeZo
Imports Sydadex.Sql

<SDL("RESTORE SOURCE")>
Public Class RestoreSource
    Public Property Directory As DirectoryInfo
    Public Property Path As PathString
    Public Property Bucket As AmazonS3BucketPath

    Sub New(dir As DirectoryInfo)
        Directory = dir
    End Sub

    Sub New(bucket As AmazonS3BucketPath)
        Me.Bucket = bucket
    End Sub

    Function LastBackupFile(restore As RestoreDatabaseWithReplaceAction) As FileInfo
        If restore.Source Is Nothing Then Throw New SydadexException(Language.Literals.SourceDirectoryNotSpecified)
        If restore.SourceDatabaseName Is Nothing Then Throw New SydadexException(Language.Literals.NameOfSourceDatabaseNotSpecified)

        Dim bakFile As FileLocation = Nothing
        Dim bakDate = Date.Today
        ' Dates from today back to 365 days ago are tried, 366 in all. For each date a .bak is
        ' preferred over a .zip, and the first hit ends the loop.
        Do While bakFile Is Nothing And Date.Today.Subtract(bakDate).TotalDays < 366
            bakFile = GetFilename(restore, bakDate, "bak")
            If bakFile Is Nothing Then
                bakFile = GetFilename(restore, bakDate, "zip")
            End If
            bakDate = bakDate.AddDays(-1)
        Loop
        ' Reached when no date in that range has either file.
        If bakFile Is Nothing Then Throw New SydadexException(String.Format(Language.Literals.NoBackupFoundInIndicatedLocationParameterBetweenParentheses, restore.Source.Directory?.ToString))
        Return bakFile.File
    End Function

    Private Function GetFilename(restore As RestoreDatabaseWithReplaceAction, bakDate As Date, extension As String) As FileLocation
        Dim bakPath = BackupDatabaseAction.GetFilename(Me.Directory, restore.SourceDatabaseName, bakDate, extension)
        If bakPath.Exists Then
            Return bakPath.ToFileLocation
        Else
            Return Nothing
        End If
    End Function

End Class
