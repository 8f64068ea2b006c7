Imports System.IO
Imports System.Runtime.CompilerServices
Imports System.Text
Imports System.Windows
Imports System.Windows.Media.Imaging
Imports ValmeZo

''' <summary>
''' Puts a table on a WPF DataObject in the formats CopyTypes asks for: Text is tab-separated
''' lines, Html is the HTML table in the clipboard's HTML format, Image is the table drawn as a
''' picture (none above 200 rows), All is the three together.
''' </summary>
Public Module ExtensionesDeDataObject

    <Extension>
    Public Sub SetTable(data As DataObject, table As DataTable, copyType As CopyTypes)
        If table Is Nothing Then Return
        data.SetTable(table.Columns.Cast(Of DataColumn), table.Rows.Cast(Of DataRow), copyType)
    End Sub

    <Extension>
    Public Sub SetTable(data As DataObject, columns As IEnumerable(Of DataColumn), rows As IEnumerable(Of DataRow), copyType As CopyTypes)
        data.SetTable(columns.Where(Function(c) c IsNot Nothing).Select(Function(c) New ClipboardHtmlColumn(c)), rows, copyType)
    End Sub

    ''' <summary>
    ''' A query column's values sit in the row under its internal alias; the header shows its alias.
    ''' </summary>
    <Extension>
    Public Sub SetTable(data As DataObject, columns As IEnumerable(Of QueryColumn), rows As IEnumerable(Of DataRow), copyType As CopyTypes)
        Dim rowList = rows.ToList
        Dim table = rowList.FirstOrDefault?.Table
        Dim cols = From c In columns
                   Where c IsNot Nothing
                   Let name = c.AliasInterno
                   Select New ClipboardHtmlColumn(name, If(table IsNot Nothing AndAlso table.Columns.Contains(name), table.Columns(name).DataType, GetType(Object))) With {
                       .DisplayName = c.Alias,
                       .StringFormat = c.StringFormat}
        data.SetTable(cols, rowList, copyType)
    End Sub

    <Extension>
    Public Sub SetTable(data As DataObject, columns As IEnumerable(Of ClipboardHtmlColumn), rows As IEnumerable(Of DataRow), copyType As CopyTypes)
        Dim table As New ClipboardHtmlTable(columns.ToList, rows.ToList)
        If copyType = CopyTypes.All OrElse copyType = CopyTypes.Text Then
            data.SetText(table.TabularCode, TextDataFormat.UnicodeText)
        End If
        If copyType = CopyTypes.All OrElse copyType = CopyTypes.Html Then
            data.SetData(DataFormats.Html, ClipboardHtmlFragment(table.HtmlCode))
        End If
        If copyType = CopyTypes.All OrElse copyType = CopyTypes.Image Then
            Using img = table.Image
                If img IsNot Nothing Then data.SetImage(ToBitmapSource(img))
            End Using
        End If
    End Sub

    ''' <summary>
    ''' The clipboard's HTML format: a header giving the byte offsets (in UTF-8) of the whole page
    ''' and of the fragment, then the page with the fragment between the two marker comments.
    ''' </summary>
    Private Function ClipboardHtmlFragment(fragment As String) As String
        Const header = "Version:0.9" & vbCrLf &
                       "StartHTML:{0:0000000000}" & vbCrLf &
                       "EndHTML:{1:0000000000}" & vbCrLf &
                       "StartFragment:{2:0000000000}" & vbCrLf &
                       "EndFragment:{3:0000000000}" & vbCrLf
        Const pre = "<html><body>" & vbCrLf & "<!--StartFragment-->"
        Const post = "<!--EndFragment-->" & vbCrLf & "</body></html>"
        Dim headerLength = String.Format(header, 0, 0, 0, 0).Length
        Dim startHtml = headerLength
        Dim startFragment = startHtml + Encoding.UTF8.GetByteCount(pre)
        Dim endFragment = startFragment + Encoding.UTF8.GetByteCount(fragment)
        Dim endHtml = endFragment + Encoding.UTF8.GetByteCount(post)
        Return String.Format(header, startHtml, endHtml, startFragment, endFragment) & pre & fragment & post
    End Function

    Private Function ToBitmapSource(img As System.Drawing.Image) As BitmapSource
        Using ms As New MemoryStream
            img.Save(ms, System.Drawing.Imaging.ImageFormat.Png)
            ms.Position = 0
            Dim bmp As New BitmapImage
            bmp.BeginInit()
            bmp.CacheOption = BitmapCacheOption.OnLoad
            bmp.StreamSource = ms
            bmp.EndInit()
            bmp.Freeze()
            Return bmp
        End Using
    End Function

End Module
