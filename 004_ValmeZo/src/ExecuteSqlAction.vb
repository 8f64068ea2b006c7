' Runs one plain SQL string on a given Conexion, as either a query or a non-query. It logs row
' counts through the engine's logger. The constructor is private, so instances come only from the
' shared helpers, which hand them to engine.Execute. The query helper takes the DataTable out of
' the action afterwards and clears the field.
Imports Sydadex.Sql

Public Class ExecuteSqlAction
    Inherits EngineAction

    Private SqlToExecute As String
    Private ReadOnly Conexion As Conexion
    Private ReadOnly SqlType As SqlTypes
    Private DataTable As DataTable

    Private Sub New(conn As Conexion, sql As String, sqlType As SqlTypes)
        Me.Conexion = conn
        Me.SqlToExecute = sql
        Me.SqlType = sqlType
    End Sub

    Public Property RecordsAffected As Integer

    Private _SQL As String

    Public Overrides Property SQL As String
        Get
            Return _SQL
        End Get
        Set(value As String)
            _SQL = value
        End Set
    End Property

    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)
        ' The text is copied into SQL first, so the overridable property holds the statement
        ' before either branch uses it.
        SQL = SqlToExecute

        If SqlType = SqlTypes.Query Then
            DataTable = engine.StartQuery(SQL, Me.Conexion)
            Me.RecordsAffected = DataTable.Rows.Count
            logger.WriteLine(String.Format(Language.Literals.ParameterRowsRead, Me.RecordsAffected))

            ' A row count that reaches engine.MaxRows is reported as a possibly partial result.
            ' For example, with MaxRows 1000 and 1000 rows read, the warning is logged.
            If RecordsAffected >= engine.MaxRows Then
                logger.WriteLine(Language.Literals.ShowingPartialResults, MessageStyleEnum.Important)
            End If
        Else
            ' The counter is incremented before execution, so a non-query that throws is still
            ' counted.
            engine.NumberNonQueriesExecuted += 1

            Try
                Me.RecordsAffected = Me.Conexion.ExecuteNonQuery(SQL)
            Catch ex As Exception
                ' The failing SQL is logged and then rethrown with Throw, which keeps the original
                ' stack trace.
                logger.WriteLine(SQL, MessageStyleEnum.Error)
                Throw
            End Try

            ' A count of -1 logs a generic "executing" message instead of a record count.
            If Not RecordsAffected = -1 Then
                logger.WriteLine(String.Format(Language.Literals.ParameterRecordsAffected, Me.RecordsAffected))
            Else
                logger.WriteLine(Language.Literals.ExecutingDot)
            End If
        End If
    End Sub

    Public Shared Function ExecuteQuery(conn As Conexion, sql As String, engine As EngineContext) As DataTable
        Dim execAction = New ExecuteSqlAction(conn, sql, SqlTypes.Query)

        engine.Execute(execAction)

        Dim result = execAction.DataTable
        ' Clearing the field leaves the table referenced only by the returned value.
        execAction.DataTable = Nothing

        Return result
    End Function

    Public Shared Sub ExecuteNonQuery(conn As Conexion, sql As String, engine As EngineContext)
        Dim execAction = GetNonQueryAction(sql, conn)

        engine.Execute(execAction)
    End Sub

    Public Shared Function GetNonQueryAction(sql As String, Optional conn As Conexion = Nothing) As ExecuteSqlAction
        ' The connection defaults to Nothing here, so callers that omit it get an action whose
        ' Conexion is Nothing.
        Return New ExecuteSqlAction(conn, sql, SqlTypes.Nonquery)
    End Function
End Class
