' Copies a list of tables, or single-table SELECT queries, from a SQL Server source into a schema
' on the engine's connection. Invoke requires Tables, creates TargetSchema if it is missing, then
' executes the sub-actions. CreateActions builds those sub-actions as one BulkOdbcTableAction per
' entry, all sharing the clean, create, skip-empty and timeout settings.
Imports ValmeZo
Imports ValmeZo.Language
Imports Sydadex.Sql
Imports System.Data.SqlClient
<Sdl("BULK SQL SERVER")>
<Category("Bulk")>
Public Class BulkSqlServerDatabaseAction
    Inherits EngineAction
    Implements IBackableAction

    Public Property BackupEnabled As Boolean = True Implements IBackableAction.BackupEnabled

    Public Property DataSource As DatasourceSqlServer
    Public Property Dialect As SqlDialect = SqlDialect.NotSet
    Public Property CommandTimeout As Integer = 30
    Public Property TargetSchema As String = "sql"
    Public Property SkipEmptyTables As Boolean = False
    Public Property CleanMode As CleanTableMode
    Public Property CreateIfNotExists As Boolean = True
    Public Property Tables As IEnumerable(Of String)

    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)
        If Me.Tables Is Nothing Then Throw New SydadexException(Literals.TablesToLoadNotSpecified)
        engine.Connection.CreateSchemaIfNotExist(Me.TargetSchema, engine)
        For Each action As EngineAction In MyBase.SubActions
            engine.Execute(action)
        Next
    End Sub

#Region "Subactions"
    ''' <summary>
    ''' Sub-acciones que procesan los determinados conjuntos de tablas.
    ''' </summary>
    Protected Overrides Iterator Function CreateActions() As IEnumerable(Of EngineAction)
        For Each item In Me.Tables
            ' For a valid SELECT, the target takes the alias name of its first table. Otherwise
            ' the entry is split on dots, respecting brackets, and the last part is used, so
            ' "dbo.Customers" lands as Customers under the default schema sql.
            Dim targetTableName = If(item.IsValidSelect, item.ParseSingleSelect().FirstTableAliasName, item.DividePorPuntosConsiderandoCorchetes().Last)
            Dim name As String = $"{Me.TargetSchema}.{targetTableName.EncorchetaSiToca}"
            Yield New BulkOdbcTableAction(Me.DataSource, item, name, Me.CleanMode, Me.CreateIfNotExists, Me.SkipEmptyTables, Me.CommandTimeout)
        Next
    End Function
#End Region

End Class
