' Counts a table's rows by parsing "SELECT count(*) from <table>" and running it through an
' ExecuteQueryAction on the chosen connection. The first cell becomes the Long result. Because the
' constructor is private, callers go through the shared Execute methods, which build the action
' and run it on the engine.
Imports Sydadex.Sql

Public Class SelectCountAction
    Inherits EngineAction(Of Long)

    Public Property TableName As String

    Public Property Connection As IDataSource

    Private Sub New()

    End Sub

    Public Function SelectCount() As String
        ' TableName is inserted as-is, so "Clients" gives "SELECT count(*) from Clients".
        Return String.Format("SELECT count(*) from {0}", TableName)
    End Function

    Protected Overrides Sub Invoke(jobEngine As EngineContext, logger As SydadexLogger)
        Dim stm = SelectCount().ParseSingle(jobEngine)
        Dim action = New ExecuteQueryAction(stm)
        action.Connection = Connection
        ' Rows(0)(0) is the single count cell of the result table.
        Result = CLng(action.Get(jobEngine).Rows(0)(0))
    End Sub

    Public Shared Function Execute(ByVal tableName As String, engine As EngineContext) As Long
        ' Falls back to the engine's own connection.
        Return Execute(engine.Connection, tableName, engine)
    End Function

    Public Shared Function Execute(ByVal conextin As IDataSource, ByVal tableName As String, engine As EngineContext) As Long
        Dim action = New SelectCountAction() With {
            .Connection = conextin,
            .TableName = tableName
        }

        engine.Execute(action)
        Return action.Result
    End Function

    Public Overrides Function ToString() As String
        Return SelectCount()
    End Function
End Class
