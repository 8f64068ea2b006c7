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

    ''' <summary>
    ''' Whether the tables the two expressions read can be joined: every table of the first
    ''' reaches every table of the second through the catalog's joins. An expression that reads
    ''' no table of the catalog (a constant, a variable) goes with any other.
    ''' </summary>
    <Extension>
    Public Function ExisteCamino(cat As ICatalog, from As IExpression, [to] As IExpression) As Boolean
        Dim fromTables = TablesOf(cat, from)
        Dim toTables = TablesOf(cat, [to])
        Return fromTables.All(Function(a) toTables.All(Function(b) a Is b OrElse a.JoinsWithPathTo(b).Any))
    End Function

    ''' <summary>
    ''' The tables whose alias the expression names ("[Alias].Column" or "Alias.Column"), through
    ''' the definition of the business item it is when it is one.
    ''' </summary>
    Private Function TablesOf(cat As ICatalog, expression As IExpression) As List(Of ITable)
        If cat Is Nothing OrElse expression Is Nothing Then Return New List(Of ITable)
        Dim item = TryCast(expression.BusinessItem, ICommonBusinessItem)
        Dim sql = If(item?.Definition, expression).SydadexSql
        If sql Is Nothing Then Return New List(Of ITable)
        Return cat.Tables.EmptyIfNull.Where(Function(t) t.TableAlias IsNot Nothing AndAlso
            (sql.IndexOf("[" & t.TableAlias & "].", StringComparison.OrdinalIgnoreCase) >= 0 OrElse
             Text.RegularExpressions.Regex.IsMatch(sql, "(^|[^\w\].])" & Text.RegularExpressions.Regex.Escape(t.TableAlias) & "\.", Text.RegularExpressions.RegexOptions.IgnoreCase))).ToList
    End Function
End Module
