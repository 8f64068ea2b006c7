Imports System.IO
Imports System.Runtime.CompilerServices
Imports Microsoft.Office.Interop.Excel
Imports ValmeZo

''' <summary>
''' The steps of the EXCEL action over Excel's object model: a new workbook, one sheet per query,
''' a table written from the header row down, and the workbook saved to a temporary file.
''' </summary>
Module ExtensionesDeExcel

    <Extension>
    Public Function CreateNewWorkBook(app As Application) As Workbook
        app.DisplayAlerts = False
        Return app.Workbooks.Add()
    End Function

    ''' <summary>
    ''' Adds count sheets after the last one.
    ''' </summary>
    <Extension>
    Public Sub AddSheets(book As Workbook, count As Integer)
        For i = 1 To count
            book.Sheets.Add(After:=book.Sheets(book.Sheets.Count))
        Next
    End Sub

    ''' <summary>
    ''' Column names in the first row, then one row per data row.
    ''' </summary>
    <Extension>
    Public Function ImportDataTable(sheet As Worksheet, book As Workbook, table As DataTable) As ActionResult
        For c = 0 To table.Columns.Count - 1
            sheet.Cells(1, c + 1).Value = table.Columns(c).ColumnName
        Next
        For r = 0 To table.Rows.Count - 1
            For c = 0 To table.Columns.Count - 1
                Dim value = table.Rows(r)(c)
                sheet.Cells(r + 2, c + 1).Value = If(value Is DBNull.Value, Nothing, value)
            Next
        Next
        Return New ActionResult With {.Message = $"{sheet.Name}: {table.Rows.Count} rows"}
    End Function

    <Extension>
    Public Function SaveWorkbookAndClose(app As Application, book As Workbook) As FileInfo
        Dim file = TempDirectory.GetTempFile(FileExtensions.xlsx)
        book.SaveAs(file.FullName)
        book.Close(False)
        app.Quit()
        Return file
    End Function

End Module
