Imports System.Runtime.CompilerServices
Imports System.Xml
Imports ValmeZo

''' <summary>
''' The XML that the workbook's maps and custom parts are written in.
''' </summary>
Public Module ExtensionesDeXml

    ''' <summary>
    ''' The date as ISO 8601 text, which sorts as the dates do.
    ''' </summary>
    Public Function Iso8601(fecha As Date) As String
        Return fecha.ToString("yyyy-MM-ddTHH:mm:ss.fff", Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' The document with its declaration.
    ''' </summary>
    <Extension>
    Public Function ToXml(document As XDocument) As String
        Return document.Declaration?.ToString & Environment.NewLine & document.ToString
    End Function

    ''' <summary>
    ''' The table as the rows "/Root/result/column" of an XML map: its schema, its data, or both.
    ''' </summary>
    <Extension>
    Public Function ToXmlString(dt As DataTable, mode As SchemaMode) As String
        Dim ds As New DataSet("Root")
        Dim result = dt.Copy
        result.TableName = "result"
        ds.Tables.Add(result)
        Using writer As New IO.StringWriter
            Select Case mode
                Case SchemaMode.OnlySchema
                    ds.WriteXmlSchema(writer)
                Case SchemaMode.OnlyData
                    ds.WriteXml(writer, XmlWriteMode.IgnoreSchema)
                Case Else
                    ds.WriteXml(writer, XmlWriteMode.WriteSchema)
            End Select
            Return writer.ToString
        End Using
    End Function

    ''' <summary>
    ''' The column's name as an element of the map, written as ToXmlString writes it.
    ''' </summary>
    <Extension>
    Public Function ReplaceSpecialCharsOnXmlMap(alias_ As String) As String
        Return XmlConvert.EncodeLocalName(alias_)
    End Function

    ''' <summary>
    ''' True for Excel's text number format, "@".
    ''' </summary>
    <Extension>
    Public Function IsTextFormat(numberFormat As String) As Boolean
        Return numberFormat = "@"
    End Function

    ''' <summary>
    ''' True for a number format made of digits placeholders, such as "0.00" or "#,##0".
    ''' </summary>
    <Extension>
    Public Function IsNumericFormat(numberFormat As String) As Boolean
        Return numberFormat IsNot Nothing AndAlso numberFormat.Any(Function(c) c = "0"c OrElse c = "#"c) AndAlso
            numberFormat.All(Function(c) "0#.,%;-+() E""€$".Contains(c))
    End Function

    ''' <summary>
    ''' The texts one a line, separated by commas.
    ''' </summary>
    <Extension>
    Public Function JoinCommaLines(texts As IEnumerable(Of String)) As String
        Return String.Join("," & Environment.NewLine, texts)
    End Function

    ''' <summary>
    ''' Puts the table's rows at the range as a table bound to a new XML map, as Excel imports
    ''' XML data.
    ''' </summary>
    <Extension>
    Public Sub ImportDataTable(sheet As Microsoft.Office.Interop.Excel.Worksheet, wb As Microsoft.Office.Interop.Excel.Workbook, dt As DataTable, range As Microsoft.Office.Interop.Excel.Range)
        Dim file = IO.Path.GetTempFileName()
        Try
            IO.File.WriteAllText(file, dt.ToXmlString(SchemaMode.OnlyData))
            wb.XmlImport(file, Nothing, True, range)
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Extension>
    Public Function GetOrAdd(Of TKey, TValue)(dictionary As Dictionary(Of TKey, TValue), key As TKey, create As Func(Of TValue)) As TValue
        Dim value As TValue = Nothing
        If Not dictionary.TryGetValue(key, value) Then
            value = create()
            dictionary.Add(key, value)
        End If
        Return value
    End Function

End Module

Public Module ExtensionesDeDouble

    ''' <summary>
    ''' The count numbers from start on.
    ''' </summary>
    Public Function Range(count As Integer, start As Integer) As IEnumerable(Of Integer)
        Return Enumerable.Range(start, count)
    End Function

End Module
