' Builds and runs SQL that creates a table, or adds missing columns to one, from the column schema
' of an ETL load's source query. ExecuteIfNeeded is the entry point: for a single load, or for
' each load of a procedure, it first runs any explicit CreateTable statement and then runs this
' action when a create, column or business-key flag is set. Invoke opens a schema-only reader with
' GetReader and builds the SQL with SqlAlterTable. It executes that SQL on the engine connection
' only if SqlAlterTable returned text.
Imports System.Data.Common
Imports ValmeZo
Imports Sydadex.Sql

Public Class AddMissingColumnsAction
    Inherits EngineAction
    Implements IAddMissingColumnsAction

    Public Sub New(ByVal loadStm As IEtlStatement)
        Me.LoadStm = loadStm
    End Sub

    Private LoadStm As IEtlStatement

    Protected Overrides Sub Invoke(ByVal engine As EngineContext, logger As SydadexLogger)
        Dim sql As String
        ' The SQL is built inside the Using block, so the reader is disposed before the generated
        ' statement runs on the connection.
        Using reader = GetReader(engine)
            sql = SqlAlterTable(reader)
        End Using
        ' Nothing means there was no schema query, or no flag asked for changes.
        If sql IsNot Nothing Then
            engine.Connection.ExecuteNonQuerySydadexSql(sql, engine)
        End If
    End Sub

    <Obsolete("TODO: No Se está usando using para la conexión (IDisposable)")>
    Public Function GetReader(engine As EngineContext) As DbDataReader
        ' Only Query is null-checked, so Source must be set.
        Dim sql = LoadStm.
            Source.
            Query?.
            SchemaQuery
        If sql IsNot Nothing Then
            ' SchemaOnly returns column metadata without reading any rows.
            Return engine.Connection.GetConnection.
            ExecuteReader(sql, CommandBehavior.SchemaOnly)
        End If
        Return Nothing
    End Function

    Function SqlAlterTable(ByVal reader As DbDataReader) As String Implements IAddMissingColumnsAction.SqlAlterTable
        If reader IsNot Nothing Then
            Dim tableType As CreateOrTableTableType
            ' AddCreateTable wins over the other flags; with AddCreateTable and AddColumns both
            ' true, the type is CreateOrAlterTable.
            If LoadStm.AddCreateTable Then
                tableType = CreateOrTableTableType.CreateOrAlterTable
            ElseIf LoadStm.AddBusinessKey Or LoadStm.AddColumns Then
                tableType = CreateOrTableTableType.AlterTable
            Else
                Return Nothing
            End If
            Dim info = New CreateOrTableTableInformation(tableType, LoadStm) With
            {
                .KeysAreBusinessKeys = LoadStm.AddBusinessKey
            }
            Return reader.GetCreateTable(info)
        Else
            Return Nothing
        End If
    End Function

    Public Shared Sub ExecuteIfNeeded(stm As Sql.SqlStm, jobEngine As EngineContext)
        Dim loads As IEnumerable(Of IEtlStatement)
        If TypeOf stm Is IEtlStatement Then
            loads = {CType(stm, IEtlStatement)}
        ElseIf TypeOf stm Is Sql.ICreateProcedure Then
            loads = CType(stm, Sql.ICreateProcedure).Loads
        Else
            ' Statements that are neither a load nor a procedure are rejected.
            Throw New NotImplementedException()
        End If
        For Each load As IEtlStatement In loads
            ' For each load, its CreateTable statement runs before that load's
            ' AddMissingColumnsAction.
            If load.CreateTable IsNot Nothing Then
                jobEngine.Execute(New ExecuteNonQueryAction(load.CreateTable))
            End If
            If load.AddColumns Or load.AddBusinessKey Or load.AddCreateTable Then
                jobEngine.Execute(New AddMissingColumnsAction(load))
            End If
        Next
    End Sub

End Class
