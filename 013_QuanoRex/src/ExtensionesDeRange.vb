' Extension methods over Excel ranges used by the table code. They read and serialize single
' cells, check number formats, find a range's first cell, and build addresses with or without the
' workbook name. Row and column indices are one-based and relative to the range.
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.Excel
Imports System.Runtime.CompilerServices
Imports Sydadex.Sql
Imports Sydadex.Utils


Module ExtensionesDeRange
    <Extension>
    Public Function IsEmpty(range As Range)
        For Each cell As Range In range.Cells
            ' Any cell holding a value, even an empty string, makes the range non-empty. The
            ' result is True only when every cell is Nothing.
            If cell.Value IsNot Nothing Then Return False
        Next
        Return True
    End Function

    <Extension>
    Public Function SydadexSerializeCell(range As Range, rowIndex As Integer, colIndex As Integer)
        Dim value = range.Cells(rowIndex, colIndex).Value
        ' An empty cell serializes as the SQL literal NULL instead of going through
        ' SydadexSerialize.
        If value Is Nothing Then Return "NULL"
        Return value.SydadexSerialize
    End Function

    <Extension>
    Public Function ValueAt(range As Range, rowIndex As Integer, colIndex As Integer) As Object
        Return range.Cell(rowIndex, colIndex).Value
    End Function

    <Extension>
    Public Function HasTextFormat(range As Range) As Boolean
        Return range.Format().IsTextFormat()
    End Function

    <Extension>
    Public Function HasNumericFormat(range As Range) As Boolean
        Return range.Format().IsNumericFormat()
    End Function

    <Extension>
    Public Function Format(range As Range) As String
        Return range.NumberFormat
    End Function

    <Extension>
    Public Function Cell(range As Range, rowIndex As Integer, colIndex As Integer) As Range
        Return range.Cells(rowIndex, colIndex)
    End Function

    <Extension>
    Public Function PrimeraCelda(range As Range) As Range
        Return range.Worksheet.Range(range.NombrePrimeraCelda())
    End Function

    <Extension>
    Public Function NombrePrimeraCelda(range As Range) As String
        ' "$B$2:$D$9" gives "B2", and a single cell "$B$2" also gives "B2", with the dollar signs
        ' dropped.
        Return range.Address().Split(CChar(":"))(0).Replace("$", String.Empty)
    End Function

    ''' <summary>
    ''' Uses the range's own sheet, whichever workbook is active.
    ''' </summary>
    <Extension>
    Public Function Workbook(range As Range) As Workbook
        Return range.Worksheet.Workbook()
    End Function

    <Extension>
    Public Function FullAddress(range As Range) As String
        ' External addressing adds the workbook and sheet names, as in "[Book1.xlsx]Sheet1!$A$1".
        Return range.Address(External:=True)
    End Function

    <Extension>
    Public Function FullAddressWithoutWorkbookName(range As Range) As String
        ' Gives "Sheet1!$B$2:$D$9". The sheet name is written as it is, without quotes.
        Return $"{range.Worksheet.Name}!{range.Address()}"
    End Function

End Module
