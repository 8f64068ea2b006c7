' Builds a CREATE TABLE statement for TargetTable from the reader's columns through
' CreateTableBuilder, and runs it as a non-query inside the same engine.
Imports System.Data
Imports ValmeZo
Imports Sydadex.Sql

Public Class CreateTableIfNotExistsAction

    Inherits EngineAction

    Private ReadOnly SourceReader As IDataReader

    Private ReadOnly TargetTable As IIdentifier

    Sub New(reader As IDataReader, table As IIdentifier)

        Me.SourceReader = reader
        Me.TargetTable = table

    End Sub

    Protected Overrides Sub Invoke(jobEngine As EngineContext, logger As SydadexLogger)

        ExecuteNonQueryAction.Execute(CreateTableBuilder.GetCreateTable(SourceReader, TargetTable), jobEngine)

    End Sub

    Public Overrides Function ToString() As String
        Return "CREATE TABLE IF NOT EXISTS"
    End Function

End Class
