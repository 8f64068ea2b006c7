' Builds a CREATE TABLE statement from the schema of the given data reader for the given table
' name, then runs it on the configured data source.
Imports ValmeZo
Imports Sydadex.Sql
Imports System.Data

Public Class CreateTableIfNotExistsAction
    Inherits EngineAction

    Private ReadOnly Reader As IDataReader
    Private ReadOnly Table As IIdentifier
    Private ReadOnly Connection As IDataSource

    Public Sub New(ds As IDataSource, reader As IDataReader, table As IIdentifier)
        Me.Connection = ds
        Me.Reader = reader
        Me.Table = table
    End Sub
    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)
        ' Uses the constructor's data source, falling back to the engine's connection when none
        ' was given.
        Dim ods As IDataSource = Connection.IfIsNull(engine.Connection)

        Dim sql = CreateTableBuilder.GetCreateTable(Reader, Table)

        ods.ExecuteNonQuerySydadexSql(sql, engine)

    End Sub

    Public Overrides Function ToString() As String
        Return "CREATE TABLE IF NOT EXISTS"
    End Function
End Class
