' Copies a list of tables or SELECT queries from a source reached by a connection string into a
' schema on a SQL Server target. BulkOdbcDatabaseAction makes sure the target schema exists,
' builds one BulkOdbcTableAction per entry in Tables through CreateActions, and runs those
' sub-actions one by one through the engine or in parallel. Each table action cleans its target
' per CleanMode, can skip empty sources, reads the source with a plain command, creates the target
' from the reader's schema when asked, and bulk copies the rows while logging the count copied.
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.Runtime.CompilerServices
Imports System.Threading.Tasks
Imports ValmeZo
Imports Sydadex.Sql

<Sdl("BULK ODBC")>
<Category("Bulk")>
Public Class BulkOdbcDatabaseAction : Inherits EngineAction : Implements IBackableAction

    Public Property BackupEnabled As Boolean = True Implements IBackableAction.BackupEnabled
    Public Property ConnectionString As String
    Public Property TargetConnection As IDataSource
    Public Property Dialect As SqlDialect = SqlDialect.Unknown
    Public Property TargetSchema As String = "odbc"
    Public Property CommandTimeout As Int32 = 30
    Public Property SkipEmptyTables As Boolean = False
    Public Property CleanMode As CleanTableMode
    Public Property CreateIfNotExists As Boolean = True
    Public Property Tables As IEnumerable(Of String)
    Public Property ParallelExecution As Boolean = False

    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)
        If Tables Is Nothing Then Throw New SydadexException(Language.Literals.TablesToLoadNotSpecified)
        ' The schema is made on TargetConnection.IfIsNull(engine.Connection), the same expression
        ' each table action uses for its target, so tables are written where the schema was
        ' created.
        CreateSchemaIfNotExist(Me.TargetConnection.IfIsNull(engine.Connection), TargetSchema, engine)

        If Me.ParallelExecution Then
            logger.WriteLine($"Inicia la ejecución en paralelo de {Me.SubActions.Count} bulks.")
            ' Each parallel sub-action gets a fresh EngineContext carrying only engine.Connection,
            ' not the calling engine's other state; Parallel.ForEach returns once all finish and
            ' rethrows failures wrapped in an AggregateException.
            Parallel.ForEach(Me.SubActions, Sub(action)
                                                Dim ctx As New EngineContext() With {.Connection = engine.Connection}
                                                action.Execute(ctx)
                                            End Sub)
            logger.WriteLine($"Finaliza la ejecución en paralelo.")
        Else
            ' Sequential mode runs the sub-actions in Tables order on the calling engine.
            For Each b In Me.SubActions
                engine.Execute(b)
            Next
        End If

    End Sub

    'Sólo para tener acceso a métodos no hay una conexión nunca
    Public ReadOnly Property SourceConnection As DatasourceGeneric
        Get
            ' A new DatasourceGeneric is built on each access, so every table action receives its
            ' own instance.
            Return New DatasourceGeneric() With {.ConnectionString = ConnectionString}
        End Get
    End Property

    ''' <summary>
    ''' A SELECT entry takes its target name from the first table alias; any other entry takes the
    ''' last dot-separated part, with bracketed parts kept whole. Source dbo.Clientes with the
    ''' default schema thus targets a table under odbc built from Clientes, and two sources sharing
    ''' a last part write to the same target.
    ''' </summary>
    Protected Overrides Iterator Function CreateActions() As IEnumerable(Of EngineAction)
        For Each tb In Me.Tables
            Dim targetTableName As String
            If tb.IsValidSelect Then
                Dim select1 = tb.ParseSingleSelect(Nothing, Nothing)
                targetTableName = select1.FirstTableAliasName
            Else
                targetTableName = tb.DividePorPuntosConsiderandoCorchetes.Last
            End If

            Dim name As String = String.Format("{0}.{1}", TargetSchema, targetTableName.EncorchetaSiToca)
            Dim action As New BulkOdbcTableAction(SourceConnection, tb, name, CleanMode, CreateIfNotExists, SkipEmptyTables, CommandTimeout) With {.TargetConnection = TargetConnection}
            Yield action
        Next

    End Function

End Class

''' <summary>
''' Copies one source table or SELECT into one target table; all settings but TargetConnection are
''' fixed at construction.
''' </summary>
Public Class BulkOdbcTableAction : Inherits EngineAction

    Public Property CleanMode As CleanTableMode
    Public Property CreateIfNotExists As Boolean = True
    Private ReadOnly SourceConnection As IDataSource
    Public Property TargetConnection As IDataSource
    Private ReadOnly TargetTableName As String
    Friend ReadOnly SourceTableName As String
    Private ReadOnly SkipEmptyTables As Boolean = False
    Private ReadOnly CommandTimeout As Int32 = 30

    ''' <summary>
    ''' sourceTableName may be a table name or a whole SELECT statement.
    ''' </summary>
    Public Sub New(sourceConnection As IDataSource, sourceTableName As String, targetTableName As String, cleanMode As CleanTableMode, createIfNotExists As Boolean, skipEmptyTable As Boolean, commandTimeout As Int32)
        Me.SourceConnection = sourceConnection
        Me.SourceTableName = sourceTableName
        Me.TargetTableName = targetTableName
        Me.CleanMode = cleanMode
        Me.CreateIfNotExists = createIfNotExists
        Me.SkipEmptyTables = skipEmptyTable
        Me.CommandTimeout = commandTimeout
    End Sub

    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)
        ' Cleaning runs first, before the empty-source check.
        Dim conexion As IDataSource = Me.TargetConnection.IfIsNull(engine.Connection)

        'Para la limpieza o no de la tabla
        CleanTableAcion.Execute(TargetTableName, CleanMode, conexion, engine)
        'Para detectar si no hay datos y el modo de skip empty tables
        If Me.SkipEmptyTables AndAlso SelectCountAction.Execute(SourceConnection, SourceTableName, engine) = 0 Then
            ' The target was already cleaned, so a skipped table is still left cleaned per
            ' CleanMode; AndAlso means the count query runs only when SkipEmptyTables is set.
            logger.WriteLine(String.Format(Language.Literals.TheTableParameterBetweenQuotesNotHaveRecordsBulkIsOmited, SourceTableName))
            Exit Sub
        End If
        Using origenDatos As Conexion = SourceConnection.GetConnection
            Dim commandText As String
            ' A SELECT is sent as it stands; anything else is read in full with SELECT *.
            If SourceTableName.IsValidSelect() Then
                commandText = SourceTableName
            Else
                commandText = $"SELECT * FROM {SourceTableName}"

            End If
            logger.WriteLine(commandText)
            Using command As DbCommand = origenDatos.Connection.CreateDbCommand(commandText)
                ' CommandTimeout governs only the source read; the bulk copy below has no time
                ' limit.
                command.CommandTimeout = CommandTimeout
                Using reader As DbDataReader = command.ExecuteReader()
                    If CreateIfNotExists Then
                        ' The table is created from the open reader's schema before any row is
                        ' consumed, so the same reader then feeds the copy.
                        Dim action As New CreateTableIfNotExistsAction(conexion, reader, TargetTableName.ToIdentifier)
                        engine.Execute(action)
                    End If
                    Using bulkCopy As New SqlBulkCopy(conexion.ActualConnectionString, SqlBulkCopyOptions.Default)
                        bulkCopy.BulkCopyTimeout = 0
                        ' No column mappings are added, so SqlBulkCopy matches source and target
                        ' columns by position.
                        bulkCopy.DestinationTableName = TargetTableName
                        bulkCopy.WriteToServer(reader)
                        'Informar del número de registros insertados BUGCRONO-60
                        Dim counter = bulkCopy.GetType().GetField("_rowsCopied", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.GetField).GetValue(bulkCopy)
                        logger.WriteLine(String.Format(Language.Literals.PerformedBulkInsertonParameterParenthesesParameterReadRecords, TargetTableName, counter))
                    End Using
                End Using
            End Using
        End Using

    End Sub

    ''' <summary>
    ''' Names the action by its schema-qualified target, as used in logs.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return String.Format("Bulk ODBC table ({0})", TargetTableName)
    End Function

End Class
