Imports ValmeZo
Imports System.IO
Imports System.Xml.Serialization
Imports Sydadex.Sql

''' <summary>
''' Script que realiza una restauración de bases de datos directamente sobre la ruta
''' donde ya existe atacado ya otra base de datos. Este script es útil para automatizar
''' restauraciones periódicamente, por ejemplo, para mantener versiones actualizadas
''' con fin de prepoducción. 
''' 
''' </summary>
''' <remarks>
''' Realiza una copia anterior antes de restaurar. Las opciones WITH MOVE añadidas es
''' para forzar que se restaure en la ruta de destino, punto importante, dado que 
''' el fichero de datos es innoportante, lo relevante es que se incluya en la ruta
''' del destino. Y, en principio, es más seguro y fiable, utilizar el nombre lógico
''' que el físico.
''' </remarks>
<SDL("RESTORE DATABASE WITH REPLACE")>
<Category("Sql Server")>
Public Class RestoreDatabaseWithReplaceAction
    Inherits EngineAction
    Implements IBackableAction

    Public Property BackupEnabled As Boolean = True Implements IBackableAction.BackupEnabled

    Public Property Target As IDataSource
    Public Property Source As RestoreSource

    Public Property SourceDatabaseName As String

    ''' <summary>
    ''' Propiedades para simular BakFiles durante tests
    ''' </summary>
    Public Property BakFile As FileInfo


    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)
        Dim _bakFile As FileInfo = GetDatabaseBakFile(engine)
        Dim cloneTarget = Target.CloneWithoutDefaultDatabase()
        ' The command is built before connecting because building it runs RESTORE FILELISTONLY
        ' through Target, so the bak file must already be resolved and readable by the server
        ' at this point.
        Dim sqlCommand As SqlString = RestoreSqlCommand(_bakFile)

        ' Logged before any session is disconnected, so the exact statement is on record even
        ' if the restore fails.
        logger.WriteLine(sqlCommand)

        Using cn As Conexion = cloneTarget.GetConnection
            ' RESTORE needs exclusive use of the database, so other sessions are dropped
            ' first, on a connection taken from the clone rather than from Target.
            DisconnectEveryoneAction.Execute(cn, Target.DbName, engine)
            logger.WriteLine(Language.Literals.RestoringDatabase)
            ExecuteSqlAction.ExecuteNonQuery(cn, sqlCommand, engine)
            logger.WriteLine(Language.Literals.DatabaseRestorationHasBeenCompleted)
        End Using

    End Sub

    ''' <summary>
    ''' Si se indica directorio de bak, entonces:
    '''    Busca el más reciente compatible con el nombre de la BBDD a restaurar.
    ''' En cambio, si se indica LastFile, se copia localmente y desempaqueta al
    ''' fichero de restauración
    ''' </summary>
    Public Function GetDatabaseBakFile(engine As EngineContext) As FileInfo

        Dim bucket = Me.Source?.Bucket

        ' Precedence is an explicit BakFile first, then a bucket, then the newest file found
        ' in the source directory.
        If BakFile IsNot Nothing Then
            GetDatabaseBakFile = BakFile
        ElseIf bucket IsNot Nothing Then
            Dim path = bucket.Path
            If path Is Nothing Then Throw New SydadexException(Language.Literals.BackupPathMustBeSpecified)
            If path.Extension <> Common.FileExtensions.zip Then Throw New NotImplementedException(Language.Literals.CurrentlyOnlyCompressedCopiesSupported)

            ' El PATH es un ZIP que necesita descomprimirse
            ' 1.- Hay que descargar el zip targetBackupFilename + ".zip"
            If engine.BakDirectory Is Nothing Then Throw New SydadexException(Language.Literals.DownloadFolderMustBeDefined)

            ' Target must be a DatasourceSqlServer here; any other data source fails the cast.
            Dim targetBackupName = CType(Target, DatasourceSqlServer).DatabaseName

            ' Creando destino temporal para descomprimir
            ' No podemos usar la API temporal pues al dar excepción
            ' entonces la carpeta y el fichero quedaría grabado durante
            ' una hora muy gordo
            Dim zip = engine.BakDirectory.CombineDirectory("Downloads").Combine(targetBackupName).SetExtension(path.Extension)

            ' 1.- Descargando zip a targetBackupName / Downloads / aqui.zip
            bucket.Bucket.Download(zip, path)

            ' 2.- Destino del fichero bak desempaquetado
            Dim targetBak = engine.BakDirectory.CombineDirectory("Downloads").Combine(targetBackupName).SetExtension(Common.FileExtensions.bak)

            ' 3.- Volcado del fichero
            zip.UnZipTo(targetBak, engine)

            ' Both files use fixed names under BakDirectory\Downloads taken from the target
            ' database, so every run reuses the same paths; e.g. target Sales gives
            ' Downloads\Sales.zip and Downloads\Sales.bak.
            GetDatabaseBakFile = targetBak
        Else

            If Me.Source Is Nothing Then Throw New SydadexException(Language.Literals.SourceDirectoryNotSpecified)
            Dim lastFile = Me.Source.LastBackupFile(Me)
            Dim backupFile As FileInfo

            If lastFile.IsZip Then
                ' The zip is expanded beside itself as "<SourceDatabaseName> (unzipped).bak",
                ' e.g. "Sales (unzipped).bak", the same name on every run.
                backupFile = lastFile.Directory _
                .Combine(String.Format("{0} (unzipped).bak", SourceDatabaseName))
                lastFile.UnZipTo(backupFile, engine)
            Else
                backupFile = lastFile
            End If

            GetDatabaseBakFile = backupFile

        End If

    End Function

    Public Function RestoreSqlCommand(bak As FileInfo) As SqlString
        Dim db As DatasourceSqlServer = Target
        Dim script As New System.Text.StringBuilder

        ' Instrucción SQL que realiza la restauración con las opciones adecuadas
        script.AppendLine($"RESTORE DATABASE {db.DatabaseName.Encorcheta} FROM DISK='{SqlLiteral(bak.FullName)}'")
        script.AppendLine("WITH")
        ' REPLACE lets the restore overwrite an existing database even if the backup came from
        ' a database with another name; STATS=10 reports progress every 10 percent.
        script.AppendLine("REPLACE,".Tabulado)
        script.AppendLine("STATS=10,".Tabulado)

        ' Asegura que se fuerza a que la base de datos se recreará si ya existiera, de ahí el MOVE
        ' donde indica que el fichero de datos y el log, los crea en la ruta donde están los ficheros
        ' actualmente ( ya creados con anterioridad )
        script.AppendLine($"MOVE '{SqlLiteral(DataLogicalName(bak))}' TO '{SqlLiteral(Target.DataFileLocation.FullName)}',".Tabulado)
        ' The last MOVE has no trailing comma because it closes the WITH list; any option
        ' appended after it needs a comma added here.
        script.AppendLine($"MOVE '{SqlLiteral(LogLogicalName(bak))}' TO '{SqlLiteral(Target.LogFileLocation.FullName)}'".Tabulado)

        Return script.ToString
    End Function

    Friend Function DataLogicalName(bak As FileInfo) As String
        Return LogicalName("D", bak)
    End Function

    Friend Function LogLogicalName(bak As FileInfo) As String
        Return LogicalName("L", bak)
    End Function

    Private Function LogicalName(type As String, bak As FileInfo) As String

        ' ¿Cómo obtenemos el nombre lógico del fichero?
        ' Hay que hacer una consulta y, la verdad, me chifla más hacerlo a la antigua usanza y golpetear el servidor
        ' a lo bruto consultando el estado del fichero bak.
        'https://stackoverflow.com/questions/7584871/restore-sql-server-backup-file-to-a-different-database-name
        Dim sql = $"RESTORE FILELISTONLY  FROM DISK='{SqlLiteral(bak.FullName)}'"

        ' RESTORE FROM DISK is read by the SQL Server service, so the bak path must be
        ' reachable from the server machine, not only from the machine running the job.
        Dim rs As DataTable = Target.ExecuteQuery(sql)

        ' FILELISTONLY marks data files with Type D and log files with Type L; only the first
        ' row of each type is used, and Nothing comes back if none matches.
        Return rs.Rows _
            .Cast(Of DataRow)() _
            .Where(Function(dr) dr("Type") = type) _
            .Select(Function(dr) dr("LogicalName")) _
            .FirstOrDefault

    End Function

    ''' <summary>
    ''' Escapa las comillas simples de un valor que se incluye como literal en la instrucción SQL
    ''' </summary>
    Private Shared Function SqlLiteral(value As String) As String
        If value Is Nothing Then Return Nothing
        ' Doubling quotes keeps a path such as C:\bak\it's.bak inside the literal as
        ' C:\bak\it''s.bak.
        Return value.Replace("'", "''")
    End Function


End Class
