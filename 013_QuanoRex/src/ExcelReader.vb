' Reads a spreadsheet laid out as a header row with data beneath it and turns it into a SQL-like
' SELECT over a literal ROWS list, using Excel automation rather than a database driver. The
' constructor opens the first sheet and keeps the header range, from which all other cells are
' reached. RowsCount, RowAt and SelectStatement build on that range. The Excel instance stays
' running until close is called.
Imports System.IO
Imports Sydadex.Sql
Imports Microsoft.Office.Interop.Excel
Imports System.Text

'''<Summary>
''' curiosa forma de leer archivos sydadex-formateados (ver sydadexSerialize). Sin utilizar odbc
''' </Summary>
Public Class ExcelReader
    Private ReadOnly File As FileInfo
    Private ReadOnly Header As String
    Private ReadOnly HeaderRange As Range

    Public Sub New(fi As FileInfo, header As String)
        Me.File = fi
        Me.Header = header
        Dim app As New Microsoft.Office.Interop.Excel.Application()
        ' On failure Excel is shut down before rethrowing, because no object will exist on which
        ' to call close.
        Try
            Dim sheet As Worksheet = CType(app.Workbooks.Open(fi.FullName).Sheets(1), Worksheet)
            Me.HeaderRange = sheet.Range(header)
        Catch
            app.Workbooks.Close()
            app.Quit()
            Throw
        End Try
    End Sub

    Public Function RowsCount() As Integer
        Dim contador As Integer = 0
        ' Counting stops at the first empty cell under the first header; for example, three filled
        ' cells followed by an empty one give 3, even if later rows hold data.
        Dim cell As Range = CType(HeaderRange.Cells(2, 1), Range)
        Do While (cell.Value IsNot Nothing)
            contador += 1
            cell = CType(cell.Cells(2, 1), Range)
        Loop
        Return contador
    End Function

    Public Function IsEmpty() As Boolean
        Return RowsCount() = 0
    End Function

    Public Function SelectStatement() As String
        Dim sb As New StringBuilder()
        sb.AppendLine($"SELECT {ColumnNames.JoinComma()}")
        sb.AppendLine("FROM ROWS (")
        ' With zero rows the ROWS list is left empty.
        Dim filas = ExtensionesDeDouble.Range(RowsCount, 1).Select(Function(i As Integer) RowAt(i)).ToList()
        sb.AppendLine($"{filas.JoinCommaLines().Tabulado()}")
        sb.AppendLine(")")
        Return sb.ToString()
    End Function

    Public Function RowAt(rownum As Integer) As String
        ColumnNames()
        Dim vals As IEnumerable(Of String) = HeaderRange _
            .Cast(Of Object) _
            .Select(Function(cell) DirectCast(cell, Range)) _
            .Select(Function(cell) $"{cell.SydadexSerializeCell(1 + rownum, 1)} {cell.Value.ToString.EncorchetaSiToca()}")
        Return $"({vals.JoinComma()})"
    End Function

    Public Sub close()
        ' Closes every workbook of the Excel instance the constructor started, then quits it.
        HeaderRange.Application.Workbooks.Close()
        HeaderRange.Application.Quit()
    End Sub

    Iterator Function ColumnNames() As IEnumerable(Of String)
        For Each cell As Range In HeaderRange.Cells
            If cell.Value Is Nothing Then
                ' Every header cell must name a column.
                Throw New SydadexException("Header mal definido.")
            End If
            Yield cell.Value.ToString.EncorchetaSiToca
        Next
    End Function


End Class
