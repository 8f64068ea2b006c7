' Exports a chosen set of tables from a data source into one DataSet and saves it to the Output
' file. Invoke gets the tables from Tables and reads each one through ReadTable. ReadTable
' delegates to ExecuteQueryAction with the engine's row limit lifted. The file is written only
' once all tables are read.
Imports System.IO
Imports ValmeZo
Imports Sydadex.Sql

<SDL("EXPORT DATASET")>
<Category("Bulk")>
Public Class ExportDataSetAction
    Inherits EngineAction
    Implements IBackableAction

    Public Property BackupEnabled As Boolean = True Implements IBackableAction.BackupEnabled
    Public Property Connection As IDataSource
    Public Property Output As FileInfo
    Public Property IncludeTables As IEnumerable(Of String)
    Public Property ExcludeTables As IEnumerable(Of String)

    Protected Overrides Sub Invoke(jobEngine As EngineContext, logger As SydadexLogger)
        If Output Is Nothing Then Throw New SydadexException(Language.Literals.TheDestinationFileOutputMustBeDefined)

        Dim dataset As New DataSet
        ' An explicit Connection wins; otherwise the engine's current connection is used.
        Dim conn = If(Connection, jobEngine.Connection)
        For Each table In Me.Tables(conn).ToList
            logger.WriteLine(String.Format(Language.Literals.ReadingParameter, table.NombreCompleto))
            Dim datatable = Me.ReadTable(table, jobEngine, conn)
            dataset.Tables.Add(datatable)
        Next
        ' Saving happens only after the loop, so an exception while reading any table stops before
        ' SaveDataset is called.
        Output.SaveDataset(dataset)
    End Sub

    Private Function ReadTable(table As TablaInfo, engine As EngineContext, conn As IDataSource) As DataTable
        Dim bkp = engine.MaxRows
        Try
            ' MaxRows is cleared so the export reads whole tables, and the Finally block restores
            ' the previous limit even if the read throws.
            engine.MaxRows = Nothing
            Return ExecuteQueryAction.ReadTable(table, engine, conn)
        Finally
            engine.MaxRows = bkp
        End Try
    End Function

    Private Iterator Function Tables(connection As IDataSource) As IEnumerable(Of TablaInfo)
        Dim incluir As New StringList
        Dim excluir As New StringList
        If Me.IncludeTables IsNot Nothing Then incluir.AddRange(Me.IncludeTables)
        If Me.ExcludeTables IsNot Nothing Then excluir.AddRange(Me.ExcludeTables)
        For Each table In connection.GetTables
            ' Exclusion is checked first and compares the short table name, while inclusion
            ' compares the full name; an empty include list lets every table that is not excluded
            ' through.
            If excluir.Contains(table.NombreTabla) Then Continue For
            If Not (incluir.Count = 0 Or incluir.Contains(table.NombreCompleto)) Then Continue For
            Yield table
        Next
    End Function

End Class
