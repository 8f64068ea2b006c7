' Builds and runs one SQL statement that empties or removes a table, chosen by a CleanTableMode,
' on a given data source. The shared Execute overloads wrap the arguments in an action and hand it
' to the engine, skipping mode None. Invoke picks the statement, waits on the connection, logs the
' text and executes it.
Imports Sydadex.Sql

Public Class CleanTableAcion : Inherits EngineAction

    Public Property TableName As String
    Public Property CleanMode As CleanTableMode
    Public Property Connection As IDataSource

    ''' <summary>
    ''' The constructor is private, so instances come only from the shared Execute overloads through
    ''' an object initializer.
    ''' </summary>
    Private Sub New()

    End Sub


    ''' <summary>
    ''' Invokes the specified engine.
    ''' </summary>
    ''' <param name="engine">The engine.</param>
    Protected Overrides Sub Invoke(ByVal engine As EngineContext, ByVal logger As SydadexLogger)
        Dim ddl As String = Nothing
        ' Each mode maps to one statement: for example, Truncate with TableName "dbo.T" gives
        ' "TRUNCATE TABLE dbo.T". The conditional modes first check OBJECT_ID with type 'U', so a
        ' missing table is skipped. Quotes are doubled only inside the N'' literal.
        Select Case CleanMode
            Case CleanTableMode.Delete
                ddl = $"DELETE FROM {TableName}"
            Case CleanTableMode.Drop
                ddl = $"DROP TABLE IF EXISTS {TableName}"
            Case CleanTableMode.Truncate
                ddl = $"TRUNCATE TABLE {TableName}"
            Case CleanTableMode.CreateOrDeleteData, CleanTableMode.OneStepDeleteMode
                ddl = $"IF OBJECT_ID(N'{TableName.Replace("'", "''")}', N'U') IS NOT NULL DELETE FROM {TableName}"
            Case CleanTableMode.CreateOrTruncateData
                ddl = $"IF OBJECT_ID(N'{TableName.Replace("'", "''")}', N'U') IS NOT NULL TRUNCATE TABLE {TableName}"
            ' None leaves ddl as Nothing, so nothing runs, while any unlisted mode throws
            ' NotImplementedException.
            Case CleanTableMode.None
            Case Else
                Throw New NotImplementedException()
        End Select
        If ddl IsNot Nothing Then
            Me.Connection.WaitConnection(logger, 3)
            logger.WriteLine(ddl)
            Me.Connection.ExecuteNonQuerySydadexSql(ddl, engine)
        End If
    End Sub


    Public Shared Sub Execute(ByVal tableName As String, ByVal cleantablemode As CleanTableMode, ByVal engine As EngineContext)
        ' Uses the engine's own connection as the target.
        Execute(tableName, cleantablemode, engine.Connection, engine)
    End Sub

    Public Shared Sub Execute(ByVal tableName As String, ByVal cleantablemode As CleanTableMode, ByVal conn As IDataSource, ByVal engine As EngineContext)
        ' Mode None is filtered out here, so no action reaches the engine.
        If cleantablemode <> CleanTableMode.None Then engine.Execute(New CleanTableAcion With {.TableName = tableName, .CleanMode = cleantablemode, .Connection = conn})
    End Sub

    Public Overrides Function ToString() As String
        Return CleanMode.DescriptionAttribute
    End Function
End Class
