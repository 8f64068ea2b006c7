' Restores a SQL Server database over the target with REPLACE, moving its data and log files to
' the target's own file locations. Invoke first resolves a .bak file through GetDatabaseBakFile.
' That file comes from an explicit BakFile, else from a zipped copy downloaded from the source
' bucket and unzipped, else from the newest dated backup in the source directory, found by
' RestoreSource. RestoreSqlCommand then builds the statement, reading the backup's logical file
' names. Invoke runs it on a connection with no default database, after disconnecting other
' sessions from the target database.
Imports System.IO
Imports System.Text
Imports ValmeZo
Imports Sydadex.Sql

<SDL("RESTORE DATABASE WITH REPLACE"), Category("Sql Server")>
Public Class RestoreDatabaseWithReplaceAction
    Inherits EngineAction
    Implements IBackableAction

    Public Property BackupEnabled As Boolean = True Implements IBackableAction.BackupEnabled
    Public Property Target As IDataSource
    Public Property Source As RestoreSource
    Public Property SourceDatabaseName As String
    Public Property BakFile As FileInfo

    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)
        Dim bakToRestore = GetDatabaseBakFile(engine)

        ' The clone keeps this connection off the database being replaced, since RESTORE needs
        ' exclusive access; that is also why other sessions are disconnected first.
        Dim cloneTarget As DatasourceSqlServer = Target.CloneWithoutDefaultDatabase
        Dim sqlRestaurar = RestoreSqlCommand(bakToRestore)

        logger.WriteLine(sqlRestaurar)

        Using cn = cloneTarget.GetConnection
            DisconnectEveryoneAction.Execute(cn, Target.DbName, engine)

            logger.WriteLine(Language.Literals.RestoringDatabase)

            ExecuteSqlAction.ExecuteNonQuery(cn, sqlRestaurar, engine)

            logger.WriteLine(Language.Literals.DatabaseRestorationHasBeenCompleted)
        End Using
    End Sub

    Function GetDatabaseBakFile(engine As EngineContext) As FileInfo
        Dim bucket = Source?.Bucket
        If BakFile IsNot Nothing Then
            Return BakFile
        ElseIf bucket IsNot Nothing Then
            Dim path = bucket.Path

            If path Is Nothing Then Throw New SydadexException(Language.Literals.BackupPathMustBeSpecified)

            ' Only a .zip object is accepted from a bucket, and it is always unzipped before the
            ' restore.
            If path.Extension <> FileExtensions.zip Then Throw New NotImplementedException(Language.Literals.CurrentlyOnlyCompressedCopiesSupported)

            If engine.BakDirectory Is Nothing Then Throw New SydadexException(Language.Literals.DownloadFolderMustBeDefined)

            Dim databaseName = DirectCast(Target, DatasourceSqlServer).DatabaseName
            ' Both file names come from the target's database name: with database Sales, the zip
            ' lands at BakDirectory\Downloads\Sales.zip and the restored file at
            ' Downloads\Sales.bak.
            Dim zipFile = engine.BakDirectory.CombineDirectory("Downloads").Combine(databaseName).SetExtension(path.Extension)
            bucket.Bucket.Download(zipFile, path)

            ' respondemos el archivo descomprimido.
            Dim unzippedFile = engine.BakDirectory.CombineDirectory("Downloads").Combine(databaseName).SetExtension(FileExtensions.bak)
            zipFile.UnZipTo(unzippedFile, engine)

            Return unzippedFile
        Else
            If Source Is Nothing Then Throw New SydadexException(Language.Literals.SourceDirectoryNotSpecified)
            Dim bakToRestore = Source.LastBackupFile(Me)

            Dim file As FileInfo
            If bakToRestore.IsZip Then
                ' Si el último backup encontrado es zip, descomprimimos primero.
                Dim unzippedFile = bakToRestore.Directory.Combine($"{SourceDatabaseName} (unzipped).bak")
                bakToRestore.UnZipTo(unzippedFile, engine)
                file = unzippedFile
            Else
                file = bakToRestore
            End If
            Return file
        End If
    End Function

    Function RestoreSqlCommand(bak As FileInfo) As SqlString
        ' Target must be a DatasourceSqlServer or the DirectCast throws. REPLACE lets the restore
        ' overwrite an existing database of that name, and STATS=10 reports progress every 10
        ' percent.
        Dim sqlServer = DirectCast(Me.Target, DatasourceSqlServer)

        Dim b As Text.StringBuilder = New StringBuilder

        b.AppendLine($"RESTORE DATABASE {sqlServer.DatabaseName.Encorcheta} FROM DISK='{EscapeQuotes(bak.FullName)}'")
        b.AppendLine("WITH")
        b.AppendLine("REPLACE,".Tabulado)
        b.AppendLine("STATS=10,".Tabulado)
        b.AppendLine($"MOVE '{EscapeQuotes(DataLogicalName(bak))}' TO '{EscapeQuotes(sqlServer.DataFileLocation.FullName)}',".Tabulado)
        b.AppendLine($"MOVE '{EscapeQuotes(LogLogicalName(bak))}' TO '{EscapeQuotes(sqlServer.LogFileLocation.FullName)}'".Tabulado)

        Return b.ToString
    End Function

    Friend Function DataLogicalName(bak As FileInfo) As String
        Return LogicalName("D", bak)
    End Function

    Friend Function LogLogicalName(bak As FileInfo) As String
        Return LogicalName("L", bak)
    End Function

    ''' <summary>
    ''' RESTORE FILELISTONLY returns one row per file in the backup, with Type "D" for data and "L"
    ''' for log. The first matching LogicalName is returned, or Nothing when no row has that type.
    ''' The query runs through Target on each call, so one command reads the file list twice.
    ''' </summary>
    Private Function LogicalName(type As String, bak As FileInfo) As String
        Dim sql = $"RESTORE FILELISTONLY  FROM DISK='{EscapeQuotes(bak.FullName)}'"
        Return Target.ExecuteSelect(sql).
            Rows.Cast(Of Object).
            Select(Of DataRow)(Function(dr) dr).
            Where(Function(dr) CStr(dr("Type")) = type).
            Select(Function(dr) dr("LogicalName")).
            FirstOrDefault
    End Function

    ''' <summary>
    ''' Doubles single quotes so a value fits inside a T-SQL string literal, e.g. it's.bak becomes
    ''' it''s.bak; Nothing passes through unchanged.
    ''' </summary>
    Private Shared Function EscapeQuotes(value As String) As String
        If value Is Nothing Then Return value
        Return value.Replace("'", "''")
    End Function
End Class
