' Drops a database by name. The constructor stores the DROP statement in SydadexSQL. Invoke
' switches to single-user mode to cut other sessions, then runs the drop and logs it.
Imports Sydadex.Sql

Public Class DropDatabaseAction : Inherits EngineAction

    Private ReadOnly DatabaseName As String


    Public Sub New(ByVal databaseName As String)
        Me.DatabaseName = databaseName
        Me.SydadexSQL = DropSql()
    End Sub

    Public Function DropSql() As String
        Return $"DROP DATABASE {Me.DatabaseName.EncorchetaSiToca}"
    End Function

    Protected Overrides Sub Invoke(ByVal engine As EngineContext, ByVal logger As SydadexLogger)
        ' DirectCast throws if the engine connection is not a DatasourceSqlServer. Clearing
        ' DatabaseName changes that same connection object.
        Dim newCharger = DirectCast(engine.Connection, DatasourceSqlServer)
        newCharger.DatabaseName = Nothing
        newCharger.ExecuteNonQuerySql($"alter database {Me.DatabaseName.EncorchetaSiToca} set single_user with rollback immediate", engine)
        newCharger.ExecuteNonQuerySql(Me.DropSql, engine)
        logger.WriteLine(String.Format(Language.Literals.DataBaseParameterBetweenQuotesHasBeenDeleted, Me.DatabaseName))
    End Sub

End Class
