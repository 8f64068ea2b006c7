Imports System.IO
Imports ValmeZo
Imports Sydadex.Sql

''' <summary>
''' Each constructor sets only one of Directory or Bucket.
''' </summary>
<SDL("RESTORE SOURCE")>
Public Class RestoreSource

    Public Property Directory As DirectoryInfo
    Public Property Path As PathString
    Public Property Bucket As AmazonS3BucketPath

    Public Sub New(ByVal dir As DirectoryInfo)
        Me.Directory = dir
    End Sub

    Public Sub New(bucket As AmazonS3BucketPath)
        Me.Bucket = bucket
    End Sub

    ''' <summary>
    ''' Busca en la carpeta de Backup configurados en Source el último Backup en el directorio
    ''' indicado, basándose en el cirterios de búsqueda: yyyyMMdd (último bak o zip)
    ''' 
    ''' Si no se localiza ningún backup, produce excepción.
    ''' </summary>
    Public Function LastBackupFile(restore As RestoreDatabaseWithReplaceAction) As FileInfo

        '' Comprobando si se ha especificado la carpeta de destino para buscar backups
        If restore.Source Is Nothing Then Throw New SydadexException(Language.Literals.SourceDirectoryNotSpecified)
        If restore.SourceDatabaseName Is Nothing Then Throw New SydadexException(Language.Literals.NameOfSourceDatabaseNotSpecified)

        ' Buscar el último bak o zip del día. Con el fin de localizar el útlimo backup del día,
        ' desde la fecha actual, generando búsquedas cada vez más antigüas para recuperar el
        ' último backup.
        Dim filename As FileLocation = Nothing
        Dim bakDate = Date.Today
        ' Scans back one day at a time from today while fewer than 366 days have passed, so
        ' today and the 365 previous days are tried; the first day with a file wins.
        While (filename Is Nothing And Date.Today.Subtract(bakDate).TotalDays < 366)
            ' Buscamos primero el más reciente que sea un .bak.
            filename = GetFilename(restore, bakDate, "bak")
            ' Si no hubiera, usaríamos el .zip
            If filename Is Nothing Then
                ' On any one day a .bak is preferred, and the .zip is only looked for when no
                ' .bak exists for that day.
                filename = GetFilename(restore, bakDate, "zip")
            End If
            bakDate = bakDate.AddDays(-1)
        End While

        If filename Is Nothing Then
            ' For a bucket source Directory is Nothing, so the message shows no location.
            Throw New SydadexException(
                String.Format(Language.Literals.NoBackupFoundInIndicatedLocationParameterBetweenParentheses,
                              restore.Source.Directory?.ToString))
        End If

        Return filename.File

    End Function

    ''' <summary>
    ''' Busca la ruta del último backup creado que cumpla el formato de nombrado de Backup:
    ''' 
    ''' NombreBBDD ahora.bak
    ''' Según obtenido en  - Sydadex.UnitTests.RestoreDatabaseWithReplaceAction.BackupFileNames(DateTime time)
    '''  Ej: BASE20130823.171510.bak
    ''' Ej: test-case-backup-20130823.171628.bak
    ''' </summary>
    Private Function GetFilename(restore As RestoreDatabaseWithReplaceAction, bakDate As Date,
                                 extension As String) _
                               As FileLocation
        ' Only the exact name BackupDatabaseAction produces for that database and date is
        ' checked, so backups named any other way are never found.
        Dim bakFilename As FileInfo = BackupDatabaseAction.GetFilename(Me.Directory,
                                                            restore.SourceDatabaseName,
                                   bakDate, extension)
        If bakFilename.Exists Then
            Return bakFilename.ToFileLocation
        Else
            Return Nothing
        End If

    End Function

End Class
