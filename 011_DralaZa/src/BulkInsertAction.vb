' Loads rows from a source data source into SQL Server tables with SqlBulkCopy. BulkInsertAction
' reads the "targetTable" tag of each of its queries, applies the chosen drop, truncate or delete
' to those targets, then runs one BulkInsertTableAction per query through the engine.
' BulkInsertTableAction derives a CREATE TABLE statement from the source query's schema, runs it
' on the target when asked, and streams the query's rows into the target, mapping columns by
' alias.
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.Runtime.CompilerServices
Imports ValmeZo
Imports Sydadex.Sql

<Sdl("BULK INSERT")>
<Category("Bulk")>
Public Class BulkInsertAction : Inherits EngineAction : Implements IBackableAction

    Public Property BackupEnabled As Boolean = True Implements IBackableAction.BackupEnabled
    Public Property Connection As IDataSource
    Public Property Source As IDataSource
    Public Property Data As IEnumerable(Of ISydadexConsulta)
    Public Property TruncateOnStart As Boolean
    Public Property DeleteOnStart As Boolean
    Public Property DropIfExists As Boolean
    Public Property CreateIfNotExists As Boolean

    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)
        Dim conexion = Connection.ActualDatasource

        ' Reverse buffers the whole sequence first, so a query without a targetTable tag throws
        ' before any cleanup statement runs. Tables are cleaned in reverse of query order, and a
        ' table named by two queries is cleaned twice.
        For Each tableName In TablesToLoad.Reverse
            ' Only one cleanup runs per table: DropIfExists wins over TruncateOnStart, which wins
            ' over DeleteOnStart.
            If DropIfExists Then
                ' The tag value goes into the SQL text unquoted, so it must already be a valid
                ' table reference on the target.
                conexion.ExecuteNonQuerySydadexSql(String.Format("DROP TABLE IF EXISTS {0}", tableName), engine)
            ElseIf TruncateOnStart Then
                conexion.ExecuteNonQuerySydadexSql(String.Format("TRUNCATE TABLE {0}", tableName), engine)
            ElseIf DeleteOnStart Then
                conexion.ExecuteNonQuerySydadexSql(String.Format("DELETE FROM {0}", tableName), engine)
            End If
        Next

        For Each bulk In Me.Data
            Dim tags = bulk.Tags
            ' Single throws unless the query yields exactly one SQL statement.
            Dim query = bulk.SentenciasSQL(engine).Single
            Dim targetTableName = tags.Eval(Of String)("targetTable")

            ' Only CreateIfNotExists is passed down, so the child's own drop, truncate and delete
            ' flags stay False; the cleanup for these tables has already run above.
            Dim bulkAction As New BulkInsertTableAction With _
                                                            {.Connection = Me.Connection,
                                                             .Source = Me.Source,
                                                             .Data = bulk,
                                                             .TargetTable = targetTableName.ToIdentifier,
                                                             .CreateIfNotExists = Me.CreateIfNotExists}
            engine.Execute(bulkAction)
            logger.WriteLine(String.Format(Language.Literals.PerformedBulkInsertOnParameter, targetTableName))
        Next
    End Sub

    ''' <summary>
    ''' Yields each query's targetTable tag in Data order, duplicates included, and throws
    ''' SydadexException at the first query that has none.
    ''' </summary>
    Private Iterator Function TablesToLoad() As IEnumerable(Of String)
        For Each bulkData In Me.Data
            Dim targetTable = bulkData.Tags.Eval(Of String)("targetTable")
            If targetTable Is Nothing Then Throw New SydadexException(Language.Literals.DestinationTableMustBeSpecifiedIntoTargetTableTag)
            Yield targetTable
        Next
    End Function

End Class

''' <summary>
''' Copies one query's result into one target table; it can also clean the table itself when its own
''' cleanup flags are set.
''' </summary>
Public Class BulkInsertTableAction : Inherits EngineAction

    Public Property Connection As IDataSource
    Public Property Source As IDataSource
    Public Property Data As ISydadexConsulta
    Public Property TruncateOnStart As Boolean
    Public Property DeleteOnStart As Boolean
    Public Property DropIfExists As Boolean
    Public Property CreateIfNotExists As Boolean
    Public Property TargetTable As IIdentifier

    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)

        Dim conexion = Connection.ActualDatasource
        Dim sourceActual = Source.ActualDatasource

        If DropIfExists Then
            conexion.ExecuteNonQuerySydadexSql(String.Format("DROP TABLE IF EXISTS {0}", TargetTable.FullName), engine)
        ElseIf TruncateOnStart Then
            conexion.ExecuteNonQuerySydadexSql(String.Format("TRUNCATE TABLE {0}", TargetTable.FullName), engine)
        ElseIf DeleteOnStart Then
            conexion.ExecuteNonQuerySydadexSql(String.Format("DELETE FROM {0}", TargetTable.FullName), engine)
        End If

        ' The same single statement drives both the schema read and the data read below.
        Dim query As String = Data.SentenciasSQL(engine).Single

        ' The schema reader is opened only to build the CREATE TABLE text, which is built even
        ' when CreateIfNotExists is False.
        Using schemaReader As DbDataReader = sourceActual.GetSchemaReader(query)
            Dim sqlCreateTable As String = CreateTableBuilder.GetCreateTableWithCollation(schemaReader, TargetTable)

            If CreateIfNotExists Then
                conexion.ExecuteNonQuerySydadexSql(sqlCreateTable, engine)
            End If

            ' The query runs a second time on the source, now for its rows.
            Using reader As DbDataReader = sourceActual.GetReader(query)

                ' The target's connection string feeds SqlBulkCopy, so the target must be SQL
                ' Server; a BulkCopyTimeout of 0 means no time limit.
                Using bulkCopy As New SqlBulkCopy(conexion.ActualConnectionString, SqlBulkCopyOptions.Default) With {.BulkCopyTimeout = 0}

                    ' Each alias maps to a destination column of the same name; once mappings
                    ' exist, SqlBulkCopy copies only the mapped columns.
                    For Each column In Me.Data.Columns
                        bulkCopy.ColumnMappings.Add(column.Alias, column.Alias)
                    Next
                    bulkCopy.DestinationTableName = TargetTable.FullName
                    bulkCopy.WriteToServer(reader)
                End Using
            End Using
        End Using
        logger.WriteLine(String.Format(Language.Literals.PerformedBulkInsertOnParameter, TargetTable.FullName))
    End Sub

End Class
