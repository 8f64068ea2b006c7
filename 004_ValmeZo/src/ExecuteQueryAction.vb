' Runs a query statement and returns its rows as a DataTable. The constructor accepts only
' statements that implement IQueryInstruction. Invoke picks a connection, applies the engine's
' values and expands the statement into plain SQL sentences. Those sentences run through
' ExecuteSqlAction on one connection, with only the last one's result kept. The shared helpers
' build and run an action, then clear its Result so the table stays only with the caller.
Imports Sydadex.Sql

Public Class ExecuteQueryAction
    Inherits EngineAction(Of DataTable)

    Private ReadOnly Statement As SqlStm

    Sub New(query As SqlStm)
        ' The check runs at construction, so a non-query statement fails before anything is
        ' executed.
        If Not TypeOf query Is IQueryInstruction Then
            Throw New SydadexException(Language.Literals.InstructionNotASELECTStatement)
        End If

        Me.Statement = query
    End Sub

    Public Property Connection As IDataSource

    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)
        ' The connection is taken before the Try block, so a failure here leaves nothing for the
        ' Finally block to close.
        Dim conn As Conexion = ActualConnection(engine).GetConnection()
        Try
            Dim sent = engine.ApplyValues(Statement)

            Me.SydadexSQL = sent.SentenciaSydadexSql

            ' The sentences are put in a list so that AllButLast and Last enumerate the same
            ' sequence. An empty list makes Last throw.
            Dim querySentences = sent.SentenciasSQL(engine).ToList
            ' These sentences run as non-queries on the same connection as the final query.
            For Each sentence In querySentences.AllButLast
                ExecuteSqlAction.ExecuteNonQuery(conn, sentence, engine)
            Next

            Result = ExecuteSqlAction.ExecuteQuery(conn, querySentences.Last, engine)

            ' An optional "TableName" tag on the statement renames the result. An empty or missing
            ' value keeps the name the query gave it.
            Dim tableName = Statement.Tags.Eval(Of String)("TableName")

            If Not tableName.IsNullOrEmpty Then
                Result.TableName = tableName
            End If
        Finally
            ' The connection is closed even when a sentence fails.
            conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Precedence: the explicit Connection first, then the statement's own connection if it is
    ''' an ISydadexConsulta, then the engine default.
    ''' </summary>
    Private Function ActualConnection(engine As EngineContext) As IDataSource
        If Connection IsNot Nothing Then
            Return Connection
        End If

        If TypeOf Statement Is ISydadexConsulta Then
            Return DirectCast(Statement, ISydadexConsulta).ActualConnection(engine)
        End If

        Return engine.Connection
    End Function

    Public ReadOnly Property SydadexSqlQuery As String
        Get
            Return Statement.SentenciaSydadexSql
        End Get
    End Property

    Public Shared Function Execute(stm As SqlStm, jobEngine As EngineContext, Optional connection As IDataSource = Nothing) As DataTable
        ' The optional connection is passed through the Connection property, so it takes
        ' precedence in ActualConnection.
        Return ExecuteQuery(New ExecuteQueryAction(stm) With {.Connection = connection}, jobEngine)
    End Function

    Public Shared Function ExecuteQuery(action As ExecuteQueryAction, jobEngine As EngineContext) As DataTable
        Dim result = action.Get(jobEngine)

        ' Clearing Result means the action no longer references the table, while the caller keeps
        ' the returned instance.
        action.Result = Nothing

        Return result
    End Function

    Public Shared Function ExecuteQuery(sydadexSql As String, jobEngine As EngineContext, Optional connection As IDataSource = Nothing) As DataTable
        Return ExecuteQueryAction.Execute(sydadexSql.ParseSingle(jobEngine), jobEngine, connection)
    End Function

    Public Shared Function ReadTable(table As TablaInfo, jobEngine As EngineContext, Optional conn As IDataSource = Nothing) As DataTable
        Return ReadTable(table.NombreCompleto, jobEngine, conn)
    End Function

    Public Shared Function ReadTable(tableName As String, jobEngine As EngineContext, Optional conn As IDataSource = Nothing) As DataTable
        Dim result = ExecuteQuery($"SELECT * FROM {tableName}", jobEngine, conn)

        ' The result is detached from any DataSet it belongs to, so the caller can add it to
        ' another one.
        result.DataSet?.Tables.Remove(result)
        ' Only the last segment becomes the name. For "dbo.Orders" the table is named by whatever
        ' last element DividePorPuntosConsiderandoCorchetes returns.
        result.TableName = tableName.DividePorPuntosConsiderandoCorchetes.Last

        Return result
    End Function

    Public Shared Function ExecuteScalar(Of T)(sydadexSql As String, jobEngine As EngineContext) As T
        ' Reads the first column of the first row. An empty result makes Rows(0) throw, and the
        ' value must convert to T through CType.
        Return CType(ExecuteQuery(sydadexSql, jobEngine, Nothing).Rows(0)(0), T)
    End Function

    Public Shared Function ExecuteList(Of T)(sydadexSql As String, jobEngine As EngineContext) As List(Of T)
        ' Returns the first column of every row in order. An empty result gives an empty list.
        Return ExecuteQuery(sydadexSql, jobEngine, Nothing).Rows.Cast(Of Data.DataRow).Select(Function(dr) CType(dr(0), T)).ToList
    End Function
End Class
