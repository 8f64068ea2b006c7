' Creates a database by name when it does not exist yet. The statement runs through a copy of the
' engine's connection that has no default database, and the name is passed through
' EncorchetaSiToca.
Imports Sydadex.Sql

Public Class CreateDatabaseAction : Inherits EngineAction

    Private ReadOnly DatabaseName As String

    Public Sub New(ByVal databaseName As String)
        Me.DatabaseName = databaseName
    End Sub

    Protected Overrides Sub Invoke(ByVal jobEngine As EngineContext, ByVal logger As SydadexLogger)
        Dim newCharger = jobEngine.Connection.CloneWithoutDefaultDatabase

        Dim ddl As String

        ddl = $"CREATE DATABASE IF NOT EXISTS {DatabaseName.EncorchetaSiToca}"
        newCharger.ExecuteNonQuerySydadexSql(ddl, jobEngine)
    End Sub

End Class
