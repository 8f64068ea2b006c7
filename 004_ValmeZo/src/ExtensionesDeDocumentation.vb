Imports System.IO
Imports System.Runtime.CompilerServices
Imports System.Xml.Linq

''' <summary>
''' The documentation of catalogs and business items: markdown files named "(Guid)-(name).md" in
''' the catalog's documentation folder, shown as HTML pages written to the temporary folder.
''' </summary>
Public Module ExtensionesDeDocumentation
    ''' <summary>
    ''' The name of the item's markdown file, without extension: its Guid, a dash and its name,
    ''' with the characters a file name cannot hold replaced by "_".
    ''' </summary>
    <Extension>
    Public Function DocumentationFileName(doc As IDocumentableTreeItem) As String
        Dim name = If(TryCast(doc, IBusinessItem)?.Name, String.Empty)
        For Each c In Path.GetInvalidFileNameChars
            name = name.Replace(c, "_"c)
        Next
        Return $"{doc.Guid}-{name}"
    End Function

    ''' <summary>
    ''' The HTML page of the item's markdown documentation.
    ''' </summary>
    <Extension>
    Public Function GenerateExtendedDocumentationHtml(doc As IDocumentableTreeItem, markdown As String) As XDocument
        Return markdown.NiceMarkdownTransform
    End Function

    ''' <summary>
    ''' The item's documentation, or an empty text when it has none.
    ''' </summary>
    <Extension>
    Public Function ReadDocumentationOrDefault(bi As ICommonBusinessItem) As String
        Return If(bi.IsDocumented, bi.ReadDocumentation, String.Empty)
    End Function

    ''' <summary>
    ''' Where the HTML page of the item's documentation is written.
    ''' </summary>
    <Extension>
    Public Function DocumentationFile(bi As ICommonBusinessItem) As FileInfo
        Return SydadexDirectories.TempDirectory.Combine(bi.DocumentationFileName & ".html")
    End Function

    ''' <summary>
    ''' Writes the HTML pages of the other documented items of the catalog, so the links of a page
    ''' to them can be followed.
    ''' </summary>
    <Extension>
    Public Sub GenerateAllDocumentationFiles(bi As ICommonBusinessItem)
        For Each item In bi.CommonCatalog.AllBusinessItems.Where(Function(i) i IsNot bi AndAlso i.IsDocumented)
            item.DocumentationFile.WriteText(item.GenerateExtendedDocumentationHtml(item.ReadDocumentationOrDefault).ToString)
        Next
    End Sub
End Module
