' Exports whole tables into one DataSet saved to Output. Tables come from Connection, or from the
' engine's connection when Connection is Nothing; they are filtered by the include and exclude
' lists, and each is read without the engine's row limit.
Imports ValmeZo
Imports Sydadex.Sql

<SDL("EXPORT DATASET"), Category("Bulk")>
Public Class ExportDataSetAction
    Inherits EngineAction
    Implements IBackableAction

    Public Property BackupEnabled As Boolean = True Implements IBackableAction.BackupEnabled
    Public Property Connection As IDataSource
    Public Property Output As IO.FileInfo
    Public Property IncludeTables As IEnumerable(Of String)
    Public Property ExcludeTables As IEnumerable(Of String)

    Protected Overrides Sub Invoke(jobEngine As EngineContext, logger As SydadexLogger)
        If Output Is Nothing Then Throw New SydadexException(Language.Literals.TheDestinationFileOutputMustBeDefined)

        Dim fichero As New System.Data.DataSet
        Dim DB = If(Connection, jobEngine.Connection)
        Dim tableList = Tables(DB).ToList
        For Each table In tableList
            logger.WriteLine(String.Format(Language.Literals.ReadingParameter, table.NombreCompleto))
            Dim dt = ReadTable(table, jobEngine, DB)

            fichero.Tables.Add(dt)
        Next

        Output.SaveDataset(fichero)
    End Sub

    Private Function ReadTable(table As TablaInfo, engine As EngineContext, conn As IDataSource) As DataTable
        ' MaxRows is cleared only for this read and restored in Finally, even when the read
        ' throws, so other actions on the same engine keep their limit.
        Dim oldMax = engine.MaxRows
        Try
            engine.MaxRows = Nothing
            Return ExecuteQueryAction.ReadTable(table, engine, conn)
        Finally
            engine.MaxRows = oldMax
        End Try
    End Function

    Private Iterator Function Tables(connection As IDataSource) As IEnumerable(Of TablaInfo)
        Dim exclude As New StringList
        Dim include As New StringList
        If Not IncludeTables Is Nothing Then include.AddRange(IncludeTables)
        If Not ExcludeTables Is Nothing Then exclude.AddRange(ExcludeTables)
        For Each table In connection.GetTables
            ' Exclusion matches NombreTabla while inclusion matches NombreCompleto; an empty
            ' include list admits every table that is not excluded, and an excluded table is
            ' skipped even if it is also included.
            If exclude.Contains(table.NombreTabla) Then Continue For
            If Not (include.Count = 0 Or include.Contains(table.NombreCompleto)) Then Continue For
            Yield table
        Next
    End Function

End Class
