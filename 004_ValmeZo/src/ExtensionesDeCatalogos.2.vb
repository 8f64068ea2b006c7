Imports System.IO
Imports System.Runtime.CompilerServices

Partial Public Module ExtensionesDeCatalogos
    ''' <summary>
    ''' Every business item of the catalog, each tree in pre-order.
    ''' </summary>
    <Extension>
    Public Function AllBusinessItems(cat As ICommonCatalog) As IEnumerable(Of ICommonBusinessItem)
        Return cat.Items.EmptyIfNull.SelectMany(Function(item) item.AllBusinessItems).ToList
    End Function

    ''' <summary>
    ''' The HTML page of the catalog's own markdown file (the one named by the catalog's Guid), or
    ''' Nothing when it has none.
    ''' </summary>
    <Extension>
    Public Function GenerateDocumentationFile(cat As ICommonCatalog) As FileInfo
        Dim markdown = DocumentationFiles(cat).FirstOrDefault(Function(file) file.GuidOfDocumentationItem = cat.Guid)
        If markdown Is Nothing Then Return Nothing
        Dim html = SydadexDirectories.TempDirectory.Combine(markdown.FileNameWithoutExtension & ".html")
        html.WriteText(markdown.ReadAllText.NiceMarkdownTransform.ToString)
        Return html
    End Function
End Module
