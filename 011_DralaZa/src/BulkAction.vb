' Loads external tabular data into a target database by bulk copy. The Access and dBase actions
' build an ODBC connection string from a driver and a file or directory. They create the target
' schema, then run one BulkOdbcTableAction per source table through the engine. The dataset action
' reads a whole DataSet and executes one BulkDataTableAction per DataTable. That action cleans the
' target table, runs generated CREATE TABLE DDL and streams the rows with SqlBulkCopy.
Imports System.IO
Imports Sydadex.Sql
Imports System.DirectoryServices
Imports Microsoft.Win32
Imports System.Security.Principal
Imports ValmeZo.Language
Imports ValmeZo
Imports Sydadex.Sql.DataSource


<SDL("BULK ACCESS"), Category("Bulk")>
Public Class BulkAccessAction
    Inherits EngineAction
    Implements IBackableAction


    Public Property BackupEnabled As Boolean = True Implements IBackableAction.BackupEnabled


    Public Property CleanMode As CleanTableMode = CleanTableMode.None

    Public Property CreateIfNotExists As Boolean = True

    Public Property Driver As String = "{Microsoft Access Driver (*.mdb, *.accdb)}"

    Public Property AccessFile As FileInfo

    Public Property TargetSchema As String = "access"

    Public Property CommandTimeout As Integer = 30

    Public Property ExcludeTables As New List(Of String)

    Public Property SkipEmptyTables As Boolean

    ''' <summary>
    ''' The schema is created before the sub-actions run, because every table action writes into
    ''' TargetSchema.
    ''' </summary>
    Protected Overrides Sub Invoke(engine As Common.EngineContext, logger As Common.SydadexLogger)
        engine.Connection.CreateSchemaIfNotExist(TargetSchema, engine)
        For Each _action As EngineAction In SubActions()
            engine.Execute(_action)
        Next
    End Sub

    ''' <summary>
    ''' Builds a new DatasourceGeneric on every read. With the default Driver the string is
    ''' "Driver={Microsoft Access Driver (*.mdb, *.accdb)};Dbq=" followed by AccessFile's full path
    ''' and ";". AccessFile must be set first, or FullName fails.
    ''' </summary>
    Public ReadOnly Property SourceConnection As DatasourceGeneric
        Get
            Dim _connectionstring As String = $"Driver={Driver};Dbq={AccessFile.FullName};"
            Return New DatasourceGeneric With {.ConnectionString = _connectionstring}
        End Get
    End Property

    ''' <summary>
    ''' Opens a fresh source connection and materialises the table names into a list.
    ''' </summary>
    Public Function Tables() As IEnumerable(Of String)
        Return SourceConnection.GetTables.Select(Function(t) t.NombreTabla).ToList
    End Function

    Public Overrides Function ToString() As String
        Return "BULK ACCES " & AccessFile.FullName
    End Function

    ''' <summary>
    ''' The target name is TargetSchema, a dot, and the table name passed through Encorcheta. Every
    ''' table gets the same clean, create, skip-empty and timeout settings.
    ''' </summary>
    Protected Overrides Iterator Function CreateActions() As IEnumerable(Of EngineAction)
        For Each item In Tables()
            Yield New BulkOdbcTableAction(SourceConnection, item, $"{TargetSchema}.{item.Encorcheta()}", CleanMode, CreateIfNotExists, SkipEmptyTables, CommandTimeout)
        Next
    End Function

End Class


<SDL("BULK DATASET")>
<Category("Bulk")>
Public Class BulkDatasetAction
    Inherits Common.EngineAction
    Implements Common.IBackableAction


    Public Property BackupEnabled As Boolean = True Implements IBackableAction.BackupEnabled


    Public Property Dataset As Common.IFileLocation

    Public Property TargetSchema As String

    Public Property TablePrefix As String

    Public Property Connection As IDataSource

    Public Property CleanMode As CleanTableMode = CleanTableMode.CreateOrDeleteData

    Protected Overrides Sub Invoke(engine As Common.EngineContext, logger As Common.SydadexLogger)
        ' Both checks run before anything is read, so a missing location or schema fails without
        ' touching the database. TablePrefix may stay Nothing because EmptyIfNull is applied to
        ' it.
        If Dataset Is Nothing Then
            Throw New ArgumentNullException(Literals.DatasetLocationNotSpecified)
        End If
        If TargetSchema Is Nothing Then
            Throw New ArgumentNullException(Literals.TargetSchemaNotSpecified)
        End If
        Dim _dataset As DataSet = Dataset.ReadDataset(engine)
        logger.WriteLine(Literals.DatasetRead)
        ' The schema is created on the Connection property rather than on engine.Connection,
        ' matching where the table actions write.
        Connection.CreateSchemaIfNotExist(TargetSchema, engine)
        For Each tabla As DataTable In _dataset.Tables
            ' With TablePrefix "x_" and a table named "Orders", the name becomes "x_Orders" before
            ' EncorchetaSiToca is applied.
            Dim _targettable = (TablePrefix.EmptyIfNull & tabla.TableName).EncorchetaSiToca
            ' Each DataTable is executed right away as its own action, so tables load one after
            ' another in DataSet order.
            Dim _tabla As New BulkDataTableAction With {
                .Data = tabla,
                .CleanMode = CleanMode,
                .TargetTable = $"{TargetSchema.EncorchetaSiToca}.{_targettable}".ToIdentifier,
                .Connection = Connection
            }
            engine.Execute(_tabla)
        Next
    End Sub


End Class

Public Class BulkDataTableAction
    Inherits Common.EngineAction

    Public Property Description As String

    Public Property CleanMode As CleanTableMode = CleanTableMode.CreateOrTruncateData

    Public Property Connection As IDataSource


    ''' <summary>
    ''' The setter copies TableName into SourceTableName whenever the value is not Nothing. The name
    ''' therefore survives after Invoke clears Data.
    ''' </summary>
    Private _data As DataTable
    Public Property Data As DataTable
        Get
            Return _data
        End Get
        Set(value As DataTable)
            _data = value
            If _data IsNot Nothing Then
                SourceTableName = _data.TableName
            End If
        End Set
    End Property
    Friend SourceTableName As String
    Friend Columns As IEnumerable(Of String)
    ''' <summary>
    ''' Zero leaves SqlBulkCopy's own batch size untouched.
    ''' </summary>
    Public Property BatchSize As Integer = 0
    Public Property TargetTable As IIdentifier

    Protected Overrides Sub Invoke(engine As Common.EngineContext, logger As Common.SydadexLogger)
        Dim fuente As IDataSource
        ' Uses the action's own Connection when set, otherwise the engine's.
        If Connection IsNot Nothing Then
            fuente = Connection
        Else
            fuente = engine.Connection
        End If
        ' Cleaning goes through fuente, while the DDL and the bulk copy use its ActualDatasource.
        Dim destination As IDataSource = fuente.ActualDatasource
        CleanTableAcion.Execute(TargetTable.FullName, CleanMode, fuente, engine)
        ' The CREATE TABLE text is derived from Data's columns and the target identifier.
        Dim _ddl As String = CreateTableBuilder.GetCreateTable(Data, TargetTable)
        destination.ExecuteNonQuerySydadexSql(_ddl, engine)
        Using dr As New DataTableReader(Me.Data)
            ' SqlBulkCopy requires ActualConnectionString to reach a SQL Server database.
            Using bc As New SqlClient.SqlBulkCopy(destination.ActualConnectionString, SqlClient.SqlBulkCopyOptions.Default)
                If Me.BatchSize <> 0 Then bc.BatchSize = BatchSize

                ' A timeout of zero makes SqlBulkCopy wait without limit.
                bc.BulkCopyTimeout = 0
                ' Columns are mapped by identical name, so their order in the destination does not
                ' matter. A source column absent from the target makes WriteToServer fail.
                For Each column As DataColumn In Data.Columns
                    bc.ColumnMappings.Add(column.ColumnName, column.ColumnName)
                Next
                Me.Columns = Data.Columns.Cast(Of Object).Select(Function(dc) CType(dc, DataColumn)).Select(Function(dc As DataColumn) dc.ColumnName).ToList
                bc.DestinationTableName = Me.TargetTable.FullName
                Try
                    bc.WriteToServer(dr)
                Catch ex As Exception
                    ' Logs the target name before rethrowing, so the failing table shows in the
                    ' log.
                    logger.WriteLine(String.Format(Literals.ErrorReadingWritingColonParameter, TargetTable.FullName), MessageStyleEnum.Error)
                    Throw ex
                End Try
            End Using

        End Using
        logger.WriteLine(String.Format(Literals.PerformedBulkInsertOnParameter, TargetTable.FullName))

        ' Clears the DataTable only after a successful copy; on an exception it stays referenced.
        Me.Data = Nothing
    End Sub


    Public Overrides Function ToString() As String

        ' A non-empty Description replaces the base text.
        If Description.IsNullOrEmpty Then
            Return MyBase.ToString()
        Else
            Return Description
        End If
    End Function

End Class


<SDL("BULK DBASE")>
<Category("Bulk")>
Public Class BulkDbaseDatabaseAction
    Inherits EngineAction
    Implements IBackableAction

    Public Property BackupEnabled As Boolean = True Implements IBackableAction.BackupEnabled

    Public Property Driver As String = "{Microsoft dBase Driver (*.dbf)}"

    Public Property Directory As DirectoryInfo

    Public Property TargetSchema As String = "dbase"

    Public Property CommandTimeout As Integer = 30

    Public Property ExcludeTables As New List(Of String)

    Public Property SkipEmptyTables As Boolean = False

    ''' <summary>
    ''' No initialiser, so this takes the enum's default value.
    ''' </summary>
    Public Property CleanMode As CleanTableMode


    Public Property CreateIfNotExists As Boolean = True


    Protected Overrides Sub Invoke(engine As Common.EngineContext, logger As Common.SydadexLogger)

        engine.Connection.CreateSchemaIfNotExist(TargetSchema, engine)
        For Each _action As EngineAction In SubActions()
            engine.Execute(_action)
        Next
    End Sub


    Public Property Tables As IEnumerable(Of String)

    ''' <summary>
    ''' An explicit Tables list wins and is returned as is, bypassing ExcludeTables. Otherwise it
    ''' takes .dbf files in the top directory, names without extension, excluded case-insensitively.
    ''' For example, "items" in ExcludeTables drops ITEMS.DBF.
    ''' </summary>
    Public Function TablesToLoad() As IEnumerable(Of String)
        If Tables IsNot Nothing Then
            Return Tables
        End If

        Dim _dbase = Directory.GetFilesTopDirectory("*.dbf")
        Return _dbase.Select(Function([file]) New With {[file], .name = [file].NameWithoutExtension}) _
            .Where(Function(a) Not ExcludeTables.Select(Function(t) t.ToUpperInvariant).Contains(a.name.ToUpperInvariant)) _
            .Select(Function(x) x.name).ToList
    End Function


    Protected Overrides Function CreateActions() As IEnumerable(Of EngineAction)

        ' Unlike the Access action, the table name is not bracketed here. The list is materialised
        ' immediately.
        Return TablesToLoad.Select(Function(t) New BulkOdbcTableAction(SourceConnection, t, $"{TargetSchema}.{t}", CleanMode, CreateIfNotExists, SkipEmptyTables, CommandTimeout)).ToList
    End Function

    Public ReadOnly Property SourceConnection As DatasourceGeneric
        Get
            ' Dbq points at the directory itself, where the dBase driver treats each file as a
            ' table.
            Dim _connectionstring As String = $"Driver={Driver};Dbq={Directory.FullName};"

            Return New DatasourceGeneric With {.ConnectionString = _connectionstring}
        End Get
    End Property

    Public Overrides Function ToString() As String
        Return "BULK DBASE " & Directory.FullName
    End Function

End Class
