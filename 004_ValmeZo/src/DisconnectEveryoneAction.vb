' Forces other sessions off a database by setting it to single-user mode, rolling back open
' transactions at once, then sets it back to multi-user. The shared Execute queues the action on
' the engine.
Imports Sydadex.Sql

Public Class DisconnectEveryoneAction : Inherits EngineAction

    Public Property Connection As Conexion
    Public Property DatabaseName As String
    Protected Overrides Sub Invoke(ByVal jobEngine As EngineContext, ByVal logger As SydadexLogger)


        Dim ddl As String = $"ALTER DATABASE {DatabaseName.Encorcheta} set single_user with rollback immediate"
        ExecuteSqlAction.ExecuteNonQuery(Connection, ddl, jobEngine)

        ' Restores multi-user access after the other sessions have been dropped.
        ddl = $"alter database {DatabaseName.Encorcheta} set MULTI_USER"
        ExecuteSqlAction.ExecuteNonQuery(Connection, ddl, jobEngine)

    End Sub

    Public Shared Sub Execute(ByVal c As Conexion, dbName As String, ByVal engine As EngineContext)
        engine.Execute(New DisconnectEveryoneAction With {.Connection = c, .DatabaseName = dbName})
    End Sub
End Class
