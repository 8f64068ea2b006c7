' Runs one non-query statement. Invoke picks a connection, adjusts the statement by its type, and
' expands it through the engine into plain SQL sentences. Each sentence runs on a single
' connection and is appended to the shared ExecutedSentences list, with SCOPE_IDENTITY()
' optionally read afterward. Cancel reaches the command in progress through RunningConnection.
Imports Sydadex.Sql

Public Class ExecuteNonQueryAction
    Inherits EngineAction

    Private Statement As SqlStm

    Public Property Connection As IDataSource
    'Sentencias ejecutadas
    Public Shared ExecutedSentences As New List(Of String)

    Public Sub New(sqlStm As SqlStm)
        SydadexSQL = sqlStm.SentenciaSydadexSql
        Me.Statement = sqlStm
    End Sub
    Public Sub New(sydadexSql As String, engine As EngineContext)
        Me.New(Sydadex.Sql.CoreModule.Cast(Of SqlStm)(sydadexSql.ParseSingle(engine)))
    End Sub

    Protected Overrides Sub Invoke(ByVal engine As EngineContext, ByVal logger As SydadexLogger)
        ' The action's own Connection takes precedence, and the engine's connection is the
        ' fallback.
        Dim conn As IDataSource = Connection
        If conn Is Nothing Then conn = engine.Connection

        'Para el segundo caso es necesario quitar la Base de Datos predeterminada de conn
        If Statement.Type = InstructionType.DeclareDatabase Then
            conn = conn.CloneWithoutDefaultDatabase
        ElseIf {InstructionType.UpdateSet, InstructionType.InsertValues}.AsEnumerable.Contains(Statement.Type) Then
            Statement.AddMissingColumns(engine)
        End If

        Dim sentencias As List(Of String) = engine.ApplyValues(Statement).SentenciasSQL(engine).ToList

        Dim con = ExtensionesDeDataSource.GetConnection(conn)
        ' Stored so that Cancel can reach the command running on this connection.
        RunningConnection = con

        Try
            For Each sentencia In sentencias
                ExecutedSentences.Add(sentencia)
                ExecuteSqlAction.ExecuteNonQuery(con, sentencia, engine)
            Next
            ' This is read on the same connection, so SCOPE_IDENTITY() sees the identity produced
            ' by the sentences just run.
            If RetriveScopeIdentity Then
                Dim dt = ExecuteSqlAction.ExecuteQuery(con, "SELECT SCOPE_IDENTITY();", engine)
                ScopeIdentity = dt.FirstCellOrDefault
            End If
        Finally
            ' Cleanup runs even on failure: the connection is closed and Statement is cleared, so
            ' a second Invoke of this instance would find no statement.
            RunningConnection = Nothing
            con.Close()
            Statement = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Runs the statement through the engine with identity retrieval on, then returns the value
    ''' read after the run.
    ''' </summary>
    Public Shared Function ExecuteAndRetriveIdentity(sydadexSql As String, engine As EngineContext) As Long
        Dim act As New ExecuteNonQueryAction(sydadexSql, engine) With {.RetriveScopeIdentity = True}
        engine.Execute(act)
        Return act.ScopeIdentity
    End Function
    ''' <summary>
    ''' Indica si se debe ejecutar SCOPE_IDENTITY() y guardar el resultado en Me.ScopeIdentity
    ''' </summary>
    Public Property RetriveScopeIdentity As Boolean = False

    ''' <summary>
    ''' Identidad retornada por SCOPE_IDENTITY() (si la ejecución del insert es exitosa y se estableció RetriveScopeIdentity = True
    ''' </summary>
    Public Property ScopeIdentity As Long

    Private RunningConnection As Conexion

    Public Overrides Sub Cancel()
        MyBase.Cancel()
        ' Cancels the base action first, then the last command on the running connection if one is
        ' active.
        RunningConnection?.LastCommand?.Cancel()
    End Sub
End Class
