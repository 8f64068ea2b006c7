' Extension methods that place a query's results on a worksheet. SetNewQuery chooses the
' destination cell, which is A1 unless a range is selected, and reduces a multi-cell selection
' through PrimeraCelda. ImportNewDataTable then fetches the data in one of two ways: Excel imports
' it from the catalog's data URL when the catalog uses server endpoints, and otherwise the select
' runs through the catalog and the table is written into the sheet. If the destination lands
' inside a list object, the query and catalog location are recorded against its XML map, and the
' workbook configuration is saved afterwards.
Imports ValmeZo
Imports Microsoft.Office.Interop.Excel

Public Module ExtensionesDeWorkSheet

  <System.Runtime.CompilerServices.Extension>
  Public Sub SetNewQuery(ByVal sheet As Microsoft.Office.Interop.Excel.Worksheet, ByVal query As Query, ByVal cl As CatalogWithLocation)
    Dim rng As Microsoft.Office.Interop.Excel.Range = sheet.Range("A1")
    'Trato de sacar el rango más apropiado para hacer el insert
    If ThisAddIn.Excel.Selection IsNot Nothing AndAlso TypeOf (ThisAddIn.Excel.Selection) Is Microsoft.Office.Interop.Excel.Range Then
      rng = DirectCast(ThisAddIn.Excel.Selection, Microsoft.Office.Interop.Excel.Range)
      If rng.Count > 1 Then rng = rng.PrimeraCelda
    End If
    ImportNewDataTable(sheet, rng, query, cl)
    sheet.Workbook.SaveConfiguration()
  End Sub

  <System.Runtime.CompilerServices.Extension>
  Public Sub ImportNewDataTable(ByVal sheet As Microsoft.Office.Interop.Excel.Worksheet, ByVal range As Microsoft.Office.Interop.Excel.Range, ByVal c As Query, ByVal cl As CatalogWithLocation)
    Dim Workbook As Microsoft.Office.Interop.Excel.Workbook = sheet.Workbook
    If cl.IsDataSourceSydadexServer Then
      Dim url As String = cl.Catalog.GetDataUrl(c.SydadexSqlSinGuids, SchemaMode.Both).ToString
      Try
        ' Excel fetches the URL itself; Overwrite is True, and with no map supplied Excel creates
        ' one for the import.
        Workbook.XmlImport(url, Nothing, True, range)
      Catch ex As Exception
        ' Failures on the server path are shown to the user instead of propagating; the local path
        ' has no such handler.
        UserInteraction.Box(String.Format(Language.Literals.ThereWasAProblemGettingTheDataFromParameter, url), ex)
      End Try
    Else
      Dim dt As DataTable = cl.ExecuteSelect(c.SydadexSqlSinGuids)
      sheet.ImportDataTable(Workbook, dt, range)
    End If
    ' The binding is recorded only when the destination ended up inside a list object.
    If range.ListObject IsNot Nothing Then
      range.ListObject.XmlMap.ActualizarBinding(c, cl.Location)
    End If
  End Sub

  <System.Runtime.CompilerServices.Extension>
  Public Function Workbook(ByVal sheet As Microsoft.Office.Interop.Excel.Worksheet) As Microsoft.Office.Interop.Excel.Workbook
    ' Finds the owning workbook by scanning every open workbook, and gives Nothing when none
    ' contains the sheet.
    Return sheet.Application.Workbooks.Cast(Of Object).Select(Function(wb) DirectCast(wb, Microsoft.Office.Interop.Excel.Workbook)).Where(Function(wb) wb.Sheets.Contains(sheet)).FirstOrDefault
  End Function

End Module
