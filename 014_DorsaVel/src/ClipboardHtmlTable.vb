' Turns a set of DataRows plus column descriptions into an HTML table, a tab-separated text block
' and a rendered image. ClipboardHtmlColumn formats one cell per row, and ClipboardHtmlTable uses
' it for every cell in all three outputs. The table XElement is built once and cached. HtmlElement
' wraps that cached element in a full html document with a style block, and Image renders that
' document. Columns and Rows are enumerated again on every access, so they should be sequences
' that can be read more than once and give the same items each time.
Imports System.Text
Imports System.Windows.Media
Imports ValmeZo
Imports Sydadex.Sql.ExtensionesDeEnumerable
Imports Sydadex.Sql.ExtensionesDeString
Imports System.Xml.Linq
Public Class ClipboardHtmlColumn
    Public Property Name As String
    Public Property DisplayName As String
    Public Property DataType As Type
    ''' <summary>
    ''' Optional text colour; when set, each data cell's text is wrapped in a font element with this
    ''' colour, while header cells always stay white.
    ''' </summary>
    Public Property Forereground As Color?
    ''' <summary>
    ''' Display format; when null or empty, StringValue falls back to the raw value's ToString.
    ''' </summary>
    Public Property StringFormat As String

    ''' <summary>
    ''' Takes the name and type from the DataColumn; DisplayName starts equal to the column name and
    ''' can be changed afterwards.
    ''' </summary>
    Public Sub New(col As DataColumn)
        Me.New(col.ColumnName, col.DataType)
    End Sub

    Public Sub New(name As String, type As Type)
        Me.Name = name
        Me.DisplayName = name
        Me.DataType = type
    End Sub

    ''' <summary>
    ''' Looks the value up by Name, so Name must match a column of the row's table. With no format,
    ''' a null value gives Nothing and DBNull gives an empty string.
    ''' </summary>
    Public Function StringValue(row As DataRow) As String
        Dim value = row(Name)
        If StringFormat.IsNullOrEmpty Then
            Return value?.ToString
        End If
        Dim fp = StringFormat.DisplayFormatToFormatPattern
        Return fp.ApplyFormatTo(value)
    End Function

    Public ReadOnly Property IsNumericType() As Boolean
        Get
            Return DataType.IsNumericType
        End Get
    End Property
End Class

Public Class ClipboardHtmlTable
    Friend Const NumberClassName As String = "number"
    ''' <summary>
    ''' Read by TableElement, TabularCode and Image, each on its own pass.
    ''' </summary>
    Friend ReadOnly Columns As IEnumerable(Of ClipboardHtmlColumn)
    Friend ReadOnly Rows As IEnumerable(Of DataRow)

    Sub New(cols As IEnumerable(Of ClipboardHtmlColumn), rows As IEnumerable(Of DataRow))
        Me.Columns = cols
        Me.Rows = rows
    End Sub

    Private _TableElement As XElement
    Friend Shared ReadOnly TdStyle As String = "padding: 5px;border: .5pt solid black;"
    Friend Shared ReadOnly TableStyle As String = "border-collapse: collapse; border-spacing: 0;"

    ''' <summary>
    ''' Built on first access only. Later changes to Columns or Rows are not picked up. The header
    ''' row is bold, uses the application's main colour as background and white font text. Numeric
    ''' columns get both the "number" class and right alignment, so they line up with or without the
    ''' stylesheet.
    ''' </summary>
    Public ReadOnly Property TableElement() As XElement
        Get
            If _TableElement Is Nothing Then
                _TableElement = New XElement("table")
                _TableElement.Add(New XAttribute("cellpadding", "3"))
                _TableElement.Add(New XAttribute("cellspacing", "0"))
                _TableElement.Add(New XAttribute("border", "1"))
                _TableElement.Add(New XAttribute("bordercolor", "#000000"))
                _TableElement.Add(New XAttribute("rules", "all"))
                _TableElement.AddStyle(TableStyle)
                Dim head = $"font-weight: 700;background-color: {EntryAssembly.MainColor.ToMediaColor.ToHexWithoutAlpha()};"
                Dim xrow = _TableElement.AddElement(New XElement("tr"))
                For Each c In Columns
                    Dim xcol = xrow.AddElement(New XElement("td"))
                    If c.IsNumericType Then
                        xcol.AddClass(NumberClassName)
                    End If
                    xcol.AddStyle(head)
                    If c.DataType.IsNumericType Then
                        xcol.AddAttribute("align", "right")
                    End If
                    xcol.AddElement(New XElement("font", New XAttribute("color", "#FFFFFF"))).AddText(c.DisplayName)
                Next
                For Each r In Rows
                    _TableElement.AddElement(RowCode(r))
                Next
            End If
            Return _TableElement
        End Get
    End Property

    Public ReadOnly Property HtmlCode() As String
        Get
            Return TableElement.ToString
        End Get
    End Property

    ''' <summary>
    ''' One header line of display names, then one line per row, with fields separated by tabs. Tabs
    ''' inside values become spaces so a value cannot shift the following columns.
    ''' </summary>
    Public ReadOnly Property TabularCode As String
        Get
            Dim sb = New StringBuilder()
            Dim header = Columns.Select(Function(c) c.DisplayName).Join(vbTab)
            sb.AppendLine(header)
            For Each r In Rows
                sb.AppendLine(Columns.Select(Function(c) c.StringValue(r).Replace(vbTab, " ")).Join(vbTab))
            Next
            Return sb.ToString
        End Get

    End Property

    Private Function RowCode(r As DataRow) As XElement
        Dim row As New XElement("tr")
        For Each c In Columns
            Dim text = c.StringValue(r)
            Dim col = row.AddElement(New XElement("td"))
            If c.IsNumericType Then
                col.AddClass(NumberClassName)
            End If
            If c.DataType.IsNumericType Then
                col.AddAttribute("align", "right")
            End If
            ' The font element is the colour carrier, matching the header cells, rather than a CSS
            ' colour.
            If c.Forereground IsNot Nothing Then
                With col.AddElement(New XElement("font"))
                    .AddAttribute("color", c.Forereground.Value.ToHexWithoutAlpha)
                    .AddText(text)
                End With
            Else
                col.AddText(text)
            End If
        Next
        Return row
    End Function

    ''' <summary>
    ''' Each call builds a new document. The cached table is detached from any earlier parent first,
    ''' because LINQ to XML copies an element that already has a parent when it is added elsewhere.
    ''' A second call therefore moves the table out of the first document.
    ''' </summary>
    Public ReadOnly Property HtmlElement() As XElement
        Get
            Dim html = New XElement("html")
            Dim head = html.AddElement(New XElement("head"))
            Dim body = html.AddElement(New XElement("body"))
            Dim xstyle = head.AddElement(New XElement("style"))
            Dim sb = New StringBuilder()

            Dim te = TableElement
            Dim tableWidth As Integer
            ' The table is rendered once only to measure its pixel width.
            Using img = te.HtmlToImage
                tableWidth = img.Width
            End Using
            ' Narrow tables are widened by 30% and fixed to that width: for example, 600px becomes
            ' 780px. Tables of 800px or more get no width rule.
            If tableWidth < 800 Then
                tableWidth = CInt(tableWidth * 1.3)
                sb.AppendLine("table {width:" & tableWidth & "px}")
            End If
            sb.AppendLine(Style)
            sb.AppendLine(Style)
            sb.AppendLine("table, th, td {border: 1px solid black;}")
            xstyle.Add(sb.ToString)
            If te.Parent IsNot Nothing Then
                te.Remove()
            End If
            body.AddElement(te)
            Return html
        End Get
    End Property

    ''' <summary>
    ''' Shared CSS matching the inline table and cell styles; the .number rule right-aligns cells
    ''' marked with NumberClassName.
    ''' </summary>
    Shared ReadOnly Property Style() As String
        Get
            Dim sb = New StringBuilder
            sb.AppendLine("table {border-collapse: collapse; border-spacing: 0;}")
            sb.AppendLine("table, th, td {border: .5pt solid black;}")
            sb.AppendLine("td {padding:5px;}")
            sb.AppendLine(".number{text-align:right;}")
            Return sb.ToString()
        End Get
    End Property

    Public ReadOnly Property Image() As System.Drawing.Image
        Get
            ' Above 200 rows no image is made and Nothing is returned. Otherwise the HTML is
            ' rendered twice: once inside HtmlElement for measuring and once here.
            If Rows.Count > 200 Then Return Nothing
            Return HtmlElement.HtmlToImage
        End Get
    End Property
End Class
