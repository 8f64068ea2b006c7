' Extension methods that treat an Excel table as the output of a Sydadex query. They read the
' statement and catalog location from the table's XML map and build a Query against the
' controller's catalog for that location. The user can then edit or refresh that query. A refresh
' runs an UpdateTableAction through an EngineContext and then saves the workbook's configuration.
' ToDataTable and GetColumnType copy the table's cells into a DataTable and give each column a
' type.
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Core

Imports Sydadex.Sql
Imports ValmeZo
Imports ValmeZo.Language
Imports Sydadex.Classes
Imports DorsaVel.Paneles
Imports System.Runtime.CompilerServices
Imports Sydadex.Utils

Module ExtensionesDeListObject

    <Extension>
    Public Function SelectStm(tabla As ListObject) As SelectStm
        Return tabla.XmlMap.SelectStm()
    End Function

    <Extension>
    Public Function CatalogLocation(tabla As ListObject) As IReadableFileLocation
        If tabla Is Nothing Then Return Nothing
        Dim map = tabla.XmlMap
        If map Is Nothing Then Return Nothing
        Return map.CatalogLocation
    End Function

    <Extension>
    Public Function SydadexConsulta(tabla As ListObject) As Query
        Dim selectStm = tabla.SelectStm
        If selectStm IsNot Nothing Then
            ' The catalog for the table's location is registered if the controller doesn't have it
            ' yet. The result is Nothing when there is no statement or no catalog.
            Dim cl = QuanoRexController.GetOrAddCatalogWithLocation(tabla.CatalogLocation)
            If cl IsNot Nothing Then Return New Query(cl.Catalog, selectStm.SydadexSql)
        End If
        Return Nothing
    End Function

    <Extension>
    Public Function EsSydadexConsulta(tabla As ListObject) As Boolean
        Return tabla.XmlMap IsNot Nothing AndAlso tabla.XmlMap.EsSydadexConsulta
    End Function

    <Extension>
    Friend Sub NuevaColumna(tabla As ListObject, columna As QueryColumn, index As Integer)
        ' index is zero-based, so the new column lands at one-based position index + 1, and its
        ' header becomes the query column's alias.
        tabla.ListColumns.Add(index + 1).Name = columna.Alias
    End Sub

    <Extension>
    Public Sub EditQuery(table As ListObject)
        Dim ErrorMessage = Literals.ItIsNotPosibleToEditThisQuery
        Try
            Dim query = table.SydadexConsulta

            If query IsNot Nothing Then
                Dim cl = QuanoRexController.GetCatalogWithLocation(query.Catalog)
                If cl Is Nothing Then
                    UserInteraction.Box(Literals.UnexpectedErrorTheCatalogOfTheQueryHasNotBeenLocated)
                    Return
                End If
                cl.ReloadCatalogIfNeeded()

                Dim propiedades = _
                New DorsaVel.Reports.PanelQueryProperties _
                 (query, _
                      cl.Catalog, _
                      cl.Location, _
                      cl.CatalogGuid)

                ' The last report and the table are updated with the edited query only when the
                ' panel window reports acceptance. Otherwise the table stays as it was.
                If VentanaBase.MostrarVentana(propiedades) Then
                    QuanoRexController.UpdateLastReport(propiedades)
                    QuanoRexController.UpdateTable(table, propiedades.Query)
                End If
            Else
                UserInteraction.Box(ErrorMessage)
            End If
        Catch ex As Exception
            UserInteraction.Box(ErrorMessage, ex)
        End Try
    End Sub

    <Extension>
    Public Sub UpdateTable(table As ListObject, engine As EngineContext)
        If EsSydadexConsulta(table) Then
            Dim query = SydadexConsulta(table)
            If query Is Nothing Then Return
            Dim catalogWithLocation = QuanoRexController.GetCatalogWithLocation(query.Catalog)
            ' If the controller doesn't know the catalog, it is wrapped from the table's own
            ' stored location, so the refresh still goes ahead.
            If catalogWithLocation Is Nothing Then catalogWithLocation = New CatalogWithLocation(CatalogLocation(table))
            UpdateTable(table, query, catalogWithLocation, engine)
        End If
    End Sub

    <Extension>
    Public Sub UpdateTable(table As ListObject, query As Query, cl As CatalogWithLocation, engine As EngineContext)
        engine.Execute(New UpdateTableAction(table, query, cl))
        table.Workbook.SaveConfiguration
    End Sub

    ''' <summary>
    ''' Returns the table's own workbook, whichever workbook is active.
    ''' </summary>
    <Extension>
    Public Function Workbook(table As ListObject) As Workbook
        Return table.Range.Workbook()
    End Function

    <Extension>
    Public Function ToDataTable(lo As ListObject) As System.Data.DataTable
        Dim dt As New System.Data.DataTable()

        ' Each header cell becomes a DataTable column named by its text. Its type comes from
        ' GetColumnType, which looks at the body cells below it.
        For index As Integer = 1 To lo.HeaderRowRange.Cells.Count
            dt.Columns.Add(lo.HeaderRowRange.ValueAt(1, index), lo.GetColumnType(index))
        Next
        ' A table with no data rows yields only the columns.
        If lo.DataBodyRange Is Nothing Then Return dt
        For fila = 1 To lo.DataBodyRange.Rows.Count
            Dim row = dt.NewRow
            ' Rows whose cells are all empty are dropped. Empty cells in rows that are kept stay
            ' DBNull.
            Dim isEmptyRow = True
            For columna = 1 To dt.Columns.Count
                Dim value = lo.DataBodyRange.ValueAt(fila, columna)
                If value IsNot Nothing Then
                    isEmptyRow = False
                    row(columna - 1) = value
                End If
            Next

            If Not isEmptyRow Then
                dt.Rows.Add(row)
            End If

        Next


        Return dt
    End Function

    <Extension>
    Public Function GetColumnType(lo As ListObject, columnIndex As Integer) As Type
        ' Without data rows, every column is typed as String.
        If lo.DataBodyRange Is Nothing Then Return GetType(String)
        For row = 1 To lo.DataBodyRange.Rows.Count
            Dim value = lo.DataBodyRange.ValueAt(row, columnIndex)
            ' The first cell with non-empty text decides the type: text format gives String,
            ' numeric format gives Decimal, and otherwise the value's own runtime type is used. An
            ' all-empty column falls back to String.
            If value?.ToString.IsNotNullOrEmpty Then
                Dim cell = lo.DataBodyRange.Cell(row, columnIndex)
                If cell.HasTextFormat Then Return GetType(String)
                If cell.HasNumericFormat Then Return GetType(Decimal)
                Return value.GetType
            End If
        Next
        Return GetType(String)
    End Function

    <Extension>
    Public Function FullAddressWithoutWorkbookName(lo As ListObject) As String
        Return lo.Range.FullAddressWithoutWorkbookName
    End Function

End Module
