' Extension methods on IDataSource that resolve a data source to a concrete connection, run plain
' or Sydadex SQL against it, and read schema and server metadata. Most calls go through
' GetConnection, which resolves named data sources via ActualDatasource against the configured
' connections list and wraps the result in a Conexion held in a Using block, so each call opens
' and releases its own connection. Sydadex SQL is first turned into dialect SQL by
' ExecuteSydadexSqlSelect, while the non-query and scalar variants hand work to an EngineContext
' whose Connection is the data source. The foreign key, index and constraint readers query
' Sydadex$ views and turn their rows into sorted model objects.
Imports System.Data.Common
Imports System.IO
Imports System.Runtime.CompilerServices
Imports Sydadex.Sql
 
Public Module ExtensionesDeDataSource

    ''' <summary>
    ''' Placeholder that ActualConnectionString replaces in each resolved connection string with
    ''' "64" in a 64-bit process and "32" otherwise; it is computed once, since process bitness
    ''' cannot change while running.
    ''' </summary>
    Private ReadOnly ArchitectureVariable As New Replacement("@@ARCHITECTURE", If(Environment.Is64BitProcess, "64", "32"))

    <Extension>
    Function DataProvider(DataSource As IDataSource) As DataProviders
        Dim connectionString As String = DataSource?.ConnectionString
        If DataSource.Is(Of DatasourceSqlServer)() OrElse DataSource.Is(Of DatasourceSqlServerFile)() OrElse connectionString.IsNullOrEmpty Then
            Return DataProviders.SqlServer
        End If
        If DataSource.Is(Of DatasourceGeneric)() Then
            If connectionString.Contains("OLEDB") AndAlso connectionString.Contains("Provider") Then
                Return DataProviders.OLEDB
            ElseIf connectionString.ToUpper().Contains("DATA SOURCE=") AndAlso Not connectionString.ToUpper().Contains("DSN=") Then
                Return DataProviders.SqlServer
            Else
                Return DataProviders.ODBC
            End If
        End If
        Throw New NotImplementedException()
    End Function
   
    ''' <summary>
    ''' Accepts only a result of exactly one row and one column; zero rows, several rows or several
    ''' columns raise a SydadexException instead of picking a value. The single cell is converted to
    ''' T implicitly on return.
    ''' </summary>
    <Extension> Function GetScalar(Of T)(ds As IDataSource, sydadexSql As String, Optional dialect As SqlDialect = Nothing) As T
        Dim dt = ExecuteSydadexSqlSelect(ds, sydadexSql, dialect)
        If dt.Rows.Count = 1 And dt.Columns.Count = 1 Then
            Return dt.Rows(0)(0)
        Else
            Throw New SydadexException(Language.Literals.QueryResultNotScalarExceptionMessage)
        End If
    End Function

    ''' <summary>
    ''' Sydadex SQL is parsed into the target dialect before running; a Nothing dialect is passed to
    ''' Parse unchanged, which ExecuteList relies on.
    ''' </summary>
    <Extension> Public Function ExecuteSydadexSqlSelect(ds As IDataSource, sydadexSql As String, dialect As SqlDialect) As DataTable
        Dim sql As String = sydadexSql.Parse(dialect)
        Return ExecuteSelect(ds, sql)
    End Function

    ''' <summary>
    ''' A fresh connection serves this one query; the DataTable is produced before the Using block
    ''' disposes the connection, so the returned table needs no open connection.
    ''' </summary>
    <Extension> Function ExecuteSelect(ds As IDataSource, sql As String) As DataTable
        Using con = GetConnection(ds)
            Return con.ExecuteQuery(sql, Nothing)
        End Using
    End Function

    ''' <summary>
    ''' Raw SQL run with a new EngineContext bound to this same data source.
    ''' </summary>
    <Extension> Sub ExecuteNonQuerySql(ds As IDataSource, sql As String)
        ds.ExecuteNonQuerySql(sql, ds.EngineContext)
    End Sub

    ''' <summary>
    ''' The SQL is sent as is, without Sydadex parsing; the connection is opened here and released
    ''' when ExecuteSqlAction returns or throws.
    ''' </summary>
    <Extension> Sub ExecuteNonQuerySql(ds As IDataSource, sql As String, engine As EngineContext)
        Using con = GetConnection(ds)
            ExecuteSqlAction.ExecuteNonQuery(con, sql, engine)
        End Using
    End Sub

    <Extension> Sub ExecuteNonQuerySydadexSql(ds As IDataSource, cronosql As String)
        ds.ExecuteNonQuerySydadexSql(cronosql, ds.EngineContext)
    End Sub

    ''' <summary>
    ''' Unlike the raw SQL overload, no connection is opened here: the action is given the data
    ''' source and run through engine.Execute.
    ''' </summary>
    <Extension> Sub ExecuteNonQuerySydadexSql(connection As IDataSource, cronosql As String, engine As EngineContext)
        Dim action = New ExecuteNonQueryAction(cronosql, engine) With {.Connection = connection}
        engine.Execute(action)
    End Sub

    ''' <summary>
    ''' engine.Connection is overwritten with ds before executing, so the caller's engine stays
    ''' pointed at this data source afterwards.
    ''' </summary>
    <Extension> Function ExecuteNonQueryAndRetriveIdentity(ds As IDataSource, cronosql As String, engine As EngineContext) As Long
        engine.Connection = ds
        Return ExecuteNonQueryAction.ExecuteAndRetriveIdentity(cronosql, engine)
    End Function

    ''' <summary>
    ''' Only DatasourceNamed is resolved: its name is compared with Equals against
    ''' Config.Common.Connections, treated as empty when null, and the first match wins if names
    ''' repeat. Resolution is a single step, so a match is returned as found. Any other source comes
    ''' back unchanged; a name with no match throws a SydadexException that includes the name.
    ''' </summary>
    <Extension> Function ActualDatasource(dataSource As IDataSource) As IDataSource
        Dim ds = dataSource
        If dataSource.Is(Of DatasourceNamed)() Then
            Dim name = CType(dataSource, DatasourceNamed).DatasourceName
            ds = Config.Common.Connections.EmptyIfNull.Where(Function(x) x.Name.Equals(name)).FirstOrDefault
            If ds Is Nothing Then
                Throw New SydadexException(String.Format(Language.Literals.DataBaseConnectionNotExistsParameter, name))
            End If
        End If
        Return ds
    End Function

    ''' <summary>
    ''' Nothing fails early with a SydadexException rather than at connection time. The caller owns
    ''' the returned Conexion and must dispose it, as the Using blocks in this module do.
    ''' </summary>
    <Extension> Function GetConnection(DataSource As IDataSource) As Conexion
        If DataSource Is Nothing Then Throw New SydadexException(Language.Literals.NoDataBaseConectionEstablished)
        Dim ds = ActualDatasource(DataSource)
        Return New Conexion(ds)
    End Function

    Private Function GetSchemaTables(ds As IDataSource) As DataTable
        Using con = GetConnection(ds)
            Return con.GetSchemaTables
        End Using
    End Function

    ''' <summary>
    ''' Doubles single quotes so the value can sit inside a '...' SQL literal; Nothing becomes an
    ''' empty string. Example: O'Brien becomes O''Brien.
    ''' </summary>
    Private Function EscapeSqlText(value As String) As String
        Return If(value, "").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Keeps entries that are neither views nor flagged Omitir, from the same schema listing
    ''' GetTablesAndViews reads.
    ''' </summary>
    <Extension> Function GetTables(ds As IDataSource) As IEnumerable(Of TablaInfo)
        Return GetTablesAndViews(ds).Where(Function(t) Not t.EsVista And Not t.Omitir).ToList
    End Function

    ''' <summary>
    ''' Each row of the connection's schema table becomes one TablaInfo; a Nothing schema yields an
    ''' empty array rather than an error.
    ''' </summary>
    <Extension> Function GetTablesAndViews(ds As IDataSource) As IEnumerable(Of TablaInfo)
        Dim schema As DataTable = GetSchemaTables(ds)
        If schema IsNot Nothing Then
            Return schema.Rows.Cast(Of Object).Select(Function(row) CType(row, DataRow)).Select(Function(row) New TablaInfo(row)).ToList
        End If
        Return {}
    End Function

    ''' <summary>
    ''' Runs the query with SchemaOnly so no data rows are read, then builds an empty DataTable
    ''' whose columns mirror the reader's schema rows by name, .NET type and nullability. The raw
    ''' schema table is stored in ExtendedProperties under "TableSchema" so provider-specific fields
    ''' stay reachable. A query returning two columns with the same name makes Columns.Add throw.
    ''' </summary>
    <Extension> Function GetSchema(ds As IDataSource, sql As String) As DataTable
        Using con = ds.GetConnection
            Using cmd = con.DbCommand(sql)
                Using reader As DbDataReader = cmd.ExecuteReader(CommandBehavior.SchemaOnly)
                    Dim schema As DataTable = reader.GetSchemaTable
                    Dim dt As DataTable = New DataTable()
                    dt.ExtendedProperties.Add("TableSchema", schema)
                    For Each row As DataRow In schema.Rows
                        Dim col As DataColumn = New DataColumn(DirectCast(row("ColumnName"), String), CType(row("DataType"), Type))
                        col.AllowDBNull = DirectCast(row("AllowDBNull"), Boolean)
                        dt.Columns.Add(col)
                    Next
                    Return dt
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Any exception from the schema-only run, connection failures included, is returned instead of
    ''' thrown; Nothing means the query was accepted.
    ''' </summary>
    <Extension> Function VerifyQuery(ds As IDataSource, sql As String) As Exception
        Try
            ds.GetSchema(sql)
            Return Nothing
        Catch ex As Exception
            Return ex
        End Try
    End Function

    ''' <summary>
    ''' The table name is inserted verbatim into the statement, so it must already be a valid
    ''' identifier; the query runs schema-only through GetSchema, so no rows are fetched.
    ''' </summary>
    <Extension> Function GetTableColumnsOf(ds As IDataSource, tableName As String) As IEnumerable(Of String)
        Return ds.GetColumnNamesOf("SELECT * FROM " & tableName)
    End Function

    <Extension> Function GetColumnNamesOf(ds As IDataSource, sql As String) As IEnumerable(Of String)
        Return GetColumnsOf(ds, sql).Select(Function(fieldInfo) fieldInfo.Name).ToList
    End Function

    ''' <summary>
    ''' Each DataColumn of the schema-only table becomes a FieldInfo, in the query's column order.
    ''' </summary>
    <Extension> Function GetColumnsOf(ds As IDataSource, sql As String) As IEnumerable(Of IFieldInfo)
        Return ds.GetSchema(sql).Columns.Cast(Of Object).Select(Function(col) CType(col, DataColumn)).Select(Function(col As DataColumn) New FieldInfo(col)).ToList
    End Function

    ''' <summary>
    ''' Devuelve un listado de las claves foráneas del origen de datos 
    ''' </summary>
    ''' <param name="ds">Origen de datos</param>
    ''' <param name="dialect">Dialecto SQL para acceder al origen de datos</param>
    ''' <param name="tableName">Nombre de la tabla a la que apunta la clave foránea</param>
    ''' <param name="schema">Esquema al que pertenece la tabla en origen</param>
    <Extension> Function GetForeignKeysOfTable(ds As IDataSource, tableName As String, schema As String, dialect As SqlDialect) As IEnumerable(Of ForeignKey)
        ' Without the Sydadex$ views in this dialect, the result is an empty list rather than an
        ' error. The same flag also gates the index and constraint lookups.
        If dialect.SydadexForeignKeyViewAvailable Then
            ' Both filter values pass through EscapeSqlText, and the statement is parsed for the
            ' dialect because Sydadex$ForeignKeys is queried as Sydadex SQL.
            Dim dt As DataTable = ds.ExecuteSydadexSqlSelect($"SELECT * FROM Sydadex$ForeignKeys WHERE tablename='{EscapeSqlText(tableName)}' and TableSchemaName='{EscapeSqlText(schema)}'", dialect)
            ' The view has one row per key column; grouping by constraint name gathers them, and
            ' ordering each group by ReferencedOrdinalPosition keeps local and referenced column
            ' lists aligned pairwise.
            Dim foreignKeys = From row As DataRow In dt.Rows
                              Let foreignKey = row("ForeignKeyName")
                              Group row By foreignKey Into Group
                              Select foreignKey, Columns = (From r In Group
                                                            Order By r("ReferencedOrdinalPosition")) 'Control para columnas de clave compuesta
            ' Name, referenced table and update and delete rules are read from the group's first
            ' row; the referenced table is written as schema.table. The key counts as nullable
            ' only if every one of its columns is: a key on A nullable and B not null gives False.
            ' Keys are sorted by name.
            Dim aux = From g In foreignKeys
                      Let myColumns = (From col In g.Columns Select columnName = col("ColumnName").ToString)
                      Let referencedColumns = (From col In g.Columns Select columnName = col("ReferencedColumnName").ToString)
                      Let firstRow = g.Columns.First
                      Let referencedTable = $"{firstRow("ReferencedSchemaName")}.{firstRow("ReferencedTableName")}"
                      Let isNullable = g.Columns.All(Function(col) CBool(col("IsNullable")))
                      Let updateRule = firstRow("UpdateRule")
                      Let deleteRule = firstRow("DeleteRule")
                      Let fk = New ForeignKey(CStr(g.foreignKey),
                                              myColumns.ToList,
                                              referencedTable,
                                              referencedColumns.ToList,
                                              isNullable,
                                              CStr(updateRule),
                                              CStr(deleteRule))
                      Order By fk.Name
                      Select fk
            Return aux.ToList
        Else
            Return {}
        End If
    End Function

    ''' <summary>
    ''' Gated by the same foreign key view flag. Unlike foreign keys, rows are not grouped: each row
    ''' of Sydadex$Indexes becomes one TableIndex with a single Column and a ColumnsCount.
    ''' IsClustered and IsUnique are True only for the exact texts CLUSTERED and UNIQUE, and a
    ''' DBNull ConstraintName becomes Nothing. Sorted by index name.
    ''' </summary>
    <Extension> Function GetIndexesOfTable(ds As IDataSource, tableName As String, schema As String, dialect As SqlDialect) As IEnumerable(Of TableIndex)
        If dialect.SydadexForeignKeyViewAvailable Then
            Dim dt As DataTable = ds.ExecuteSydadexSqlSelect($"SELECT * FROM Sydadex$Indexes WHERE tablename='{EscapeSqlText(tableName)}' and SchemaName='{EscapeSqlText(schema)}'", dialect)
            Dim aux = From row As DataRow In dt.Rows
                      Let index = New TableIndex With {.Name = row.GetItem(Of String)("IndexName"),
                                               .Schema = row.GetItem(Of String)("SchemaName"),
                                               .Table = row.GetItem(Of String)("TableName"),
                                               .Column = row.GetItem(Of String)("ColumnName"),
                                               .IsClustered = (row.GetItem(Of String)("IsClustered") = "CLUSTERED"),
                                               .IsPrimary = row("IsPrimaryKey"),
                                               .IsUnique = (row.GetItem(Of String)("IsUnique") = "UNIQUE"),
                                               .IsDisabled = row("IsDisabled"),
                                               .ColumnsCount = row("ColumnsCount"),
                                               .ConstraintName = If(row("ConstraintName") Is DBNull.Value, Nothing, row("ConstraintName"))}
                      Order By index.Name
                      Select index
            Return aux.ToList
        Else
            Return {}
        End If
    End Function

    ''' <summary>
    ''' One TableConstraint per row, without grouping. IsDeferrable and InitiallyDeferred are True
    ''' for any text other than exactly NO. Sorting puts primary keys first, then foreign keys, then
    ''' the rest, each by name, since descending order places True before False.
    ''' </summary>
    <Extension> Function GetConstraintsOfTable(ds As IDataSource, tableName As String, schema As String, dialect As SqlDialect) As IEnumerable(Of TableConstraint)
        If dialect.SydadexForeignKeyViewAvailable Then
            Dim dt As DataTable = ds.ExecuteSydadexSqlSelect($"SELECT * FROM Sydadex$Constraints WHERE tablename='{EscapeSqlText(tableName)}' and TableSchemaName='{EscapeSqlText(schema)}'", dialect)
            Dim aux = From row As DataRow In dt.Rows
                      Let constraint = New TableConstraint With {.Name = row.GetItem(Of String)("ConstraintName"),
                                                .Schema = row.GetItem(Of String)("TableSchemaName"),
                                                .Table = row.GetItem(Of String)("TableName"),
                                                .Column = row.GetItem(Of String)("ColumnName"),
                                                .ConstraintType = row.GetItem(Of String)("ConstraintType"),
                                                .IsDeferrable = row.GetItem(Of String)("IsDeferrable") <> "NO",
                                                .InitiallyDeferred = row.GetItem(Of String)("InitiallyDeferred") <> "NO",
                                                .ColumnCount = row("ColumnCount")}
                      Order By constraint.IsPrimaryKey Descending, constraint.IsForeignKey Descending, constraint.Name
                      Select constraint
            Return aux.ToList
        Else
            Return {}
        End If
    End Function

    ''' <summary>
    ''' CloseConnection ties the connection's lifetime to the reader, so the caller must dispose the
    ''' reader. If ExecuteReader throws, the connection is disposed here before rethrowing, because
    ''' no reader exists to close it.
    ''' </summary>
    <Extension> Function GetSchemaReader(ds As IDataSource, sql As String) As DbDataReader
        Dim con = ds.GetConnection
        Try
            Return con.ExecuteReader(sql, CommandBehavior.SchemaOnly Or CommandBehavior.CloseConnection)
        Catch
            con.Dispose()
            Throw
        End Try
    End Function

    <Obsolete("TODO: No se está haciendo using de la conexión (es IDisposable)")>
    <Extension> Function GetReader(DataSource As IDataSource, sql As String) As DbDataReader
        Return DataSource.GetConnection.ExecuteReader(sql)
    End Function

    <Extension> Function NewEngineContext(ds As IDataSource) As EngineContext
        Return New EngineContext With {.Connection = ds}
    End Function

    ''' <summary>
    ''' Plain SQL, not parsed as Sydadex SQL, run through ExecuteQueryAction with a fresh context
    ''' bound to ds. The server helpers below send SQL Server T-SQL through it and so need a SQL
    ''' Server connection.
    ''' </summary>
    <Extension> Public Function ExecuteScalar(Of T)(ds As IDataSource, sql As String) As T
        Return ExecuteQueryAction.ExecuteScalar(Of T)(sql, ds.NewEngineContext)
    End Function
    ''' <summary>
    ''' Parses with a Nothing dialect and takes the first column of every row in order, converted by
    ''' ToList(Of T); extra columns are ignored and an empty result gives an empty list.
    ''' </summary>
    <Extension> Function ExecuteList(Of T)(ds As IDataSource, sydadexSql As String) As List(Of T)
        Return ExecuteSydadexSqlSelect(ds, sydadexSql, Nothing).Rows.Cast(Of Object).Select(Function(dr) CType(dr, DataRow)).Select(Function(dr As DataRow) dr(0)).ToList(Of T)
    End Function

    <Extension> Function MachineName(ds As IDataSource) As String
        Return ExecuteScalar(Of String)(ds, "SELECT SERVERPROPERTY('MachineName');")
    End Function

    <Extension> Function DbName(ds As IDataSource) As String
        Return ExecuteScalar(Of String)(ds, "SELECT DB_NAME();")
    End Function

    <Extension> Function DataFileName(ds As IDataSource) As String
        Return ExecuteScalar(Of String)(ds, "select name from sys.database_files where type_desc='ROWS'")
    End Function

    <Extension> Function DataFileLocation(ds As IDataSource) As FileInfo
        Return ExecuteScalar(Of String)(ds, "select physical_name from sys.database_files where type_desc='ROWS'").TryToFileInfo
    End Function

    <Extension> Function LogFileName(ds As IDataSource) As String
        Return ExecuteScalar(Of String)(ds, "select name from sys.database_files where type_desc='LOG'")
    End Function

    <Extension> Function LogFileLocation(ds As IDataSource) As FileInfo
        Return ExecuteScalar(Of String)(ds, "select physical_name from sys.database_files where type_desc='LOG'").TryToFileInfo
    End Function

    <Extension> Function IsAzure(ds As IDataSource) As Boolean
        Return ExecuteScalar(Of Boolean)(ds, "SELECT if(SERVERPROPERTY('Edition')='SQL Azure',1,0);")
    End Function

    <Extension> Function ServerName(ds As IDataSource) As String
        Return ExecuteScalar(Of String)(ds, "SELECT @@SERVERNAME;")
    End Function

    <Extension> Function InstanceName(ds As IDataSource) As String
        Return ExecuteScalar(Of String)(ds, "SELECT @@SERVICENAME;")
    End Function

    ''' <summary>
    ''' Names of user databases on the server; the four system databases master, tempdb, model and
    ''' msdb are excluded by name.
    ''' </summary>
    <Extension> Function Databases(ds As IDataSource) As List(Of String)
        Return ExecuteQueryAction.ExecuteList(Of String)("select name from sys.databases WHERE name NOT IN ('master', 'tempdb', 'model', 'msdb');", ds.NewEngineContext)
    End Function

    ''' <summary>
    ''' CType throws InvalidCastException if the clone is not a DatasourceSqlServer.
    ''' </summary>
    <Extension> Function CloneWithoutDefaultDatabase(connection As IDataSource) As DatasourceSqlServer
        Return CType(Tecnologia.CloneWithoutDefaultDatabase(connection), DatasourceSqlServer)
    End Function

    ''' <summary>
    ''' The source is copied by serializing it and deserializing as DatasourceSqlServer, so ds
    ''' itself keeps its database; only the copy gets db.
    ''' </summary>
    <Extension> Function CloneWithDefaultDatabase(connection As IDataSource, db As String) As DatasourceSqlServer
        Dim res As DatasourceSqlServer = SydadexSerialize(connection).SydadexDeserialize(Of DatasourceSqlServer)()
        res.DatabaseName = db
        Return res
    End Function

    <Extension> Function EngineContext(ds As IDataSource) As EngineContext
        Return New EngineContext With {.Connection = ds}
    End Function

    ''' <summary>
    ''' Any Warning result, such as for a Nothing data source, counts as unavailable.
    ''' </summary>
    <Extension> Function IsAvailable(ds As IDataSource) As Boolean
        Return ds.TestConnection.ResultType = ExecutionResultType.Correct
    End Function

    ''' <summary>
    ''' Tests once, then retries up to retries more times, sleeping 10 seconds on the calling thread
    ''' before each retry and logging every result. Example: with the default 3 and a server that
    ''' never answers, it makes 4 attempts and waits 30 seconds in total. A Warning result also
    ''' triggers retries. Nothing is returned or thrown, so the final outcome is only logged.
    ''' </summary>
    <Extension> Sub WaitConnection(ByVal origen As IDataSource, logger As SydadexLogger, Optional ByVal retries As Integer = 3)
        Dim WaitPerTry = 10, retriesCounter = 0

        Dim res As ExecutionResult = TestConnection(origen)
        logger.WriteLine(res.Message)

        While res.ResultType <> ExecutionResultType.Correct And retriesCounter < retries
            logger.WriteLine(String.Format(Language.Literals.ItHasNotBeenPossibleEstablishConnectionItWillBeTriedAgainInParameterS, WaitPerTry))
            Threading.Thread.Sleep(WaitPerTry * 1000)

            res = TestConnection(origen)
            logger.WriteLine(res.Message)

            retriesCounter += 1
        End While
    End Sub

    ''' <summary>
    ''' Success means building a DatabaseInfo for the source did not throw; the object is discarded.
    ''' A named source is resolved and tested recursively, and a failed lookup becomes an Error
    ''' result. Any exception becomes an Error carrying its message, and Nothing gives a Warning, so
    ''' callers get a result instead of an exception.
    ''' </summary>
    <Extension> Function TestConnection(origen As IDataSource) As ExecutionResult
        If origen IsNot Nothing Then
            Dim res As New ExecutionResult(Language.Literals.SydadexServerConnectionHasBeenEstablished, ExecutionResultType.Correct)
            Try
                If origen.Is(Of DatasourceNamed) Then
                    Try
                        Return TestConnection(origen.ActualDatasource)
                    Catch ex As Exception
                        Return New ExecutionResult(ex.Message, ExecutionResultType.Error)
                    End Try
                Else
                    Dim bd = New DatabaseInfo(origen)
                End If
                Return res
            Catch ex As Exception
                Return New ExecutionResult(ex.Message, ExecutionResultType.Error)
            End Try
        Else
            Return New ExecutionResult(Language.Literals.TestConnectionUnassignedDataSourceMessage, ExecutionResultType.Warning)
        End If
    End Function

    ''' <summary>
    ''' Nothing on success, otherwise the Warning or Error message from TestConnection.
    ''' </summary>
    <Extension> Function ConnectionError(ds As IDataSource) As String
        Dim res = TestConnection(ds)
        If res.ResultType = ExecutionResultType.Correct Then
            Return Nothing
        End If
        Return res.Message
    End Function

    ''' <summary>
    ''' The database to create is the one the SQL Server data source itself names.
    ''' </summary>
    <Extension> Sub CreateDatabaseIfNotExist(ds As IDataSource)
        Dim newDatabaseName = ds.Cast(Of DatasourceSqlServer).DatabaseName
        ds.CreateDatabaseIfNotExist(newDatabaseName)
    End Sub

    ''' <summary>
    ''' The engine connects with ds unchanged, default database included, unlike DropDatabase, which
    ''' uses a clone without one.
    ''' </summary>
    <Extension> Sub CreateDatabaseIfNotExist(ds As IDataSource, newDatabaseName As String)
        Dim action = New CreateDatabaseAction(newDatabaseName)
        Dim engine = New EngineContext With {.Connection = ds}
        engine.Execute(action)
    End Sub

    <Extension> Sub CreateSchemaIfNotExist(ds As IDataSource, schema As String, engine As EngineContext)
        Dim action = New CreateSchemaIfNotExists(schema) With {.Connection = ds}
        ExtensionesDeEngineActions.Execute(action, engine)
    End Sub

    ''' <summary>
    ''' ExistsDatabase checks DB_ID on a connection without a default database, so the drop only
    ''' runs for a database the server reports.
    ''' </summary>
    <Extension> Sub DropDatabaseIfExists(ds As IDataSource)
        Dim databaseToDeleteName = ds.Cast(Of DatasourceSqlServer).DatabaseName
        If ds.ExistsDatabase(databaseToDeleteName) Then
            ds.DropDatabase(databaseToDeleteName)
        End If
    End Sub

    <Extension> Sub DropDatabase(ds As IDataSource)
        Dim databaseToDeleteName = ds.Cast(Of DatasourceSqlServer).DatabaseName
        ds.DropDatabase(databaseToDeleteName)
    End Sub

    <Extension> Sub DropTableIfExists(ds As IDataSource, tableName As String)
        ValmeZo.DropTableIfExists.DropTable(tableName.ToIdentifier(), ds.EngineContext)
    End Sub

    ''' <summary>
    ''' Connecting through a clone without a default database keeps the connection off the database
    ''' being dropped.
    ''' </summary>
    <Extension> Sub DropDatabase(ds As IDataSource, databaseToDeleteName As String)
        Dim action = New DropDatabaseAction(databaseToDeleteName)
        Dim engine = New EngineContext With {.Connection = ds.CloneWithoutDefaultDatabase}
        engine.Execute(action)
    End Sub

    ''' <summary>
    ''' Builds a COUNT query for entity type T with the optional filter and runs it as plain SQL.
    ''' </summary>
    <Extension> Function RowsCount(Of T As IEntity)(ds As IDataSource, Optional filter As Object = Nothing) As Integer
        Dim sql = DB.SelectCount(Of T)(filter)
        Return ds.ExecuteScalar(Of Integer)(sql)
    End Function

    ''' <summary>
    ''' The name is embedded via SydadexSerialize and checked on a clone without a default database.
    ''' DB_ID gives NULL for an unknown name, and the code treats a DBNull result as not found, any
    ''' other value as found.
    ''' </summary>
    <Extension> Function ExistsDatabase(ds As IDataSource, name As String) As Boolean
        Dim result = ds.CloneWithoutDefaultDatabase.ExecuteScalar(Of Object)($"SELECT DB_ID({name.SydadexSerialize()});")
        Return Not result Is DBNull.Value
    End Function

    ''' <summary>
    ''' ToIdentifier splits the name into schema and name, both matched exactly and quote-escaped;
    ''' INFORMATION_SCHEMA.TABLES lists views as well, so any returned row counts as existing.
    ''' </summary>
    <Extension> Function ExistsTable(ds As IDataSource, name As String) As Boolean
        Dim identifier = name.ToIdentifier
        Dim sql = "SELECT 1 FROM INFORMATION_SCHEMA.TABLES "
        sql &= $"WHERE TABLE_SCHEMA='{EscapeSqlText(identifier.Schema)}' AND TABLE_NAME ='{EscapeSqlText(identifier.Name)}'"
        Return (ds.ExecuteSelect(sql)).Rows.Count <> 0
    End Function

    <Extension> Function ActualConnectionString(ds As IDataSource) As String
        Dim dataSource = ActualDatasource(ds)
        Dim connectionString As String = dataSource.ConnectionString
        If TypeOf dataSource Is DatasourceSqlServer And Device.DataAccessUtilities IsNot Nothing Then
            connectionString = Device.DataAccessUtilities.DecryptConnectionString(connectionString)
        End If
        Return connectionString.Replace(ArchitectureVariable)
    End Function

    ''' <summary>
    ''' SQL Server sources read as database plus server, e.g. Sales (Server: db01); other sources
    ''' fall back to the DataProvider name, which throws NotImplementedException for types it does
    ''' not handle.
    ''' </summary>
    <Extension> Function DatabaseName(ds As IDataSource) As String
        If TypeOf ds Is DatasourceSqlServer Then
            Dim dsSqlServer = ds.Cast(Of DatasourceSqlServer)
            Return $"{dsSqlServer.DatabaseName} (Server: {dsSqlServer.Server})"
        End If
        Return ds.DataProvider.ToString
    End Function
End Module
