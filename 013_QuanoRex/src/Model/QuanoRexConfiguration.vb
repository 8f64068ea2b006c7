' Keeps the add-in settings for one workbook, plus a list of ExcelQuery entries tied to its XML
' maps. The node constructor reads the defaults, the Load entries and the saved queries. When no
' Queries node exists, it rebuilds the queries from the workbook bindings. UpdateQuery and
' RemoveQueryOfMap find an entry by map name through GetQueryOf. Those methods and
' ConsolideQueriesFromXmlMaps replace Queries with a new list rather than editing it, and ToXml
' writes everything back as a QuanoRexConfiguration element.
Imports ValmeZo
Imports Sydadex.Sql
Imports SydadexSql = Sydadex.Sql
Imports ExcelInterop = Microsoft.Office.Interop.Excel
Imports Office = Microsoft.Office.Core

Namespace Model
Public Class QuanoRexConfiguration

    Public Property DefaultCatalog As ValmeZo.IReadableFileLocation

    Public Property DefaultDataSource As SydadexSql.IDataSource

    Public Property ShowLoadsButton As Boolean

    Public Property ExecuteQueriesAfterLoad As Boolean

    Public Property Loads As IEnumerable(Of Load)

    ''' <summary>
    ''' Starts as an empty array, so the query methods can enumerate it before anything is added.
    ''' Loads has no default and stays Nothing when no Loads node is read.
    ''' </summary>
    Public Property Queries As IEnumerable(Of ExcelQuery) = New ExcelQuery() {}

    Public ReadOnly Property Workbook As ExcelInterop.Workbook

    Public Sub New(wb As ExcelInterop.Workbook)
        ' Workbook is set only here; ConsolideQueriesFromXmlMaps uses it to list the maps the book
        ' currently has.
        _Workbook = wb
    End Sub

    Public Sub New(node As Office.CustomXMLNode, wb As ExcelInterop.Workbook)

        Me.New(wb)

        DefaultCatalog = node.DeserializeAttribute(Of ValmeZo.IReadableFileLocation)("DefaultCatalog", Nothing)
        DefaultDataSource = node.DeserializeAttribute(Of SydadexSql.IDataSource)("DefaultDataSource", Nothing)
        ShowLoadsButton = node.DeserializeAttribute(Of Boolean)("ShowLoadsButton", False)
        ExecuteQueriesAfterLoad = node.DeserializeAttribute(Of Boolean)("ExecuteQueriesAfterLoad", False)

        ' Only the first child named Loads is used, and the same holds for Queries below.
        Dim loadsNode = (From subNode As Office.CustomXMLNode In node.ChildNodes
                         Where subNode.BaseName = "Loads").FirstOrDefault()

        If (loadsNode IsNot Nothing) Then
            Loads = (From loadNode As Office.CustomXMLNode In loadsNode.ChildNodes
                     Where loadNode.BaseName = "Load"
                     Select New Load(loadNode)).ToList()
        End If

        Dim queriesNode = (From subNode As Office.CustomXMLNode In node.ChildNodes
                           Where subNode.BaseName = "Queries").FirstOrDefault()

        If (queriesNode IsNot Nothing) Then
            Queries = (From queryNode As Office.CustomXMLNode In queriesNode.ChildNodes
                       Where queryNode.BaseName = "ExcelQuery"
                       Select New ExcelQuery(wb, queryNode)).ToList()
        Else
            ' Without a saved "Queries" node, queries are rebuilt from the workbook bindings. The
            ' result is kept as a list, so every enumeration sees the same ExcelQuery objects.
            Queries = (From binding As SydadexXMLPartBinding In wb.SydadexBindings()
                       Select New ExcelQuery(binding)).ToList()
        End If

    End Sub

    Public Function GetQueryOf(map As ExcelInterop.XmlMap) As ExcelQuery

        ' Matching is by name, not by map object, so a query whose XmlMap could not be resolved
        ' still matches a map with the same name. The first match wins.
        Return Queries.EmptyIfNull().FirstOrDefault(
            Function(q) q.XmlMapName.IsEqual(map.Name))

    End Function

    Public Sub UpdateQuery(map As ExcelInterop.XmlMap, c As ValmeZo.Query, catLocation As IReadableFileLocation)

        ' Through this method each map keeps at most one entry: an existing entry is updated in
        ' place, and otherwise a new one is appended.
        Dim q = GetQueryOf(map)

        If q Is Nothing Then
            q = New ExcelQuery(c, map, catLocation)
            ' Queries is replaced rather than mutated because it may be an array.
            Queries = Queries.Concat({q}).ToList()
        Else
            q.Update(c, map, catLocation)
        End If

    End Sub

    Public Sub UpdateQuery(binding As SydadexXMLPartBinding)

        Dim q = GetQueryOf(binding.XmlMap)

        If q Is Nothing Then
            q = New ExcelQuery(binding)
            Queries = Queries.Concat({q}).ToList()
        Else
            ' The fields are copied onto the existing object instead of replacing it, so
            ' references already held to q see the new values.
            q.XmlMap = binding.XmlMap
            q.XmlMapName = binding.XmlMapName
            q.Query = binding.Query
            q.CatalogLocation = binding.CatalogLocation
        End If

    End Sub

    Public Sub RemoveQueryOfMap(map As ExcelInterop.XmlMap)

        Dim q = GetQueryOf(map)

        If q IsNot Nothing Then
            ' ExcelQuery does not override Equals, so Except removes this exact object. As a set
            ' operation, it also collapses any repeated entries.
            Queries = Queries.EmptyIfNull().Except({q}).ToList()
        End If

    End Sub

    Public Sub ConsolideQueriesFromXmlMaps()
        Dim mapsEnElLibro = New HashSet(Of ExcelInterop.XmlMap)(From map As ExcelInterop.XmlMap In Workbook.XmlMaps)
        ' This filter compares map objects, so an entry whose XmlMap is Nothing is dropped even if
        ' a map with its name exists.
        Queries = Queries.Where(Function(q) q.XmlMap IsNot Nothing AndAlso mapsEnElLibro.Contains(q.XmlMap)).ToList()
    End Sub

    Public Function ToXml() As XElement

        Dim xQuanoRexConfiguration = New XElement("QuanoRexConfiguration")

        ' The catalog and data source are written only when set, which matches the Nothing
        ' fallback the constructor uses for them.
        If DefaultCatalog IsNot Nothing Then
            xQuanoRexConfiguration.AddAttribute("DefaultCatalog", DefaultCatalog.SydadexSerialize())
        End If
        If DefaultDataSource IsNot Nothing Then
            xQuanoRexConfiguration.AddAttribute("DefaultDataSource", DefaultDataSource.SydadexSerialize())
        End If

        xQuanoRexConfiguration.AddAttribute("ShowLoadsButton", ShowLoadsButton.SydadexSerialize())
        xQuanoRexConfiguration.AddAttribute("ExecuteQueriesAfterLoad", ExecuteQueriesAfterLoad.SydadexSerialize())

        If Loads.IsNotNullOrEmpty() Then
            Dim xLoads = New XElement("Loads")
            For Each l In Loads
                xLoads.AddElement(l.ToXml())
            Next
            xQuanoRexConfiguration.AddElement(xLoads)
        End If

        ' An empty list writes no Queries node, so reading the result back takes the bindings
        ' branch of the constructor.
        If Queries.IsNotNullOrEmpty() Then
            Dim xQueries = New XElement("Queries")
            For Each q In Queries
                xQueries.AddElement(q.ToXml())
            Next
            xQuanoRexConfiguration.AddElement(xQueries)
        End If

        Return xQuanoRexConfiguration

    End Function

End Class
End Namespace
