' Holds one query stored in a workbook, tied to an Excel XML map by the map's name and to the
' catalog location it was built against. It can be read from a custom XML node, built from a query
' object, or copied from a binding. ToXml writes the same three attributes the node constructor
' reads. XmlMap is the live object found in the workbook; XmlMapName is the value that is
' persisted.
Imports ValmeZo
Imports Sydadex.Sql
Imports SydadexSql = Sydadex.Sql
Imports ExcelInterop = Microsoft.Office.Interop.Excel
Imports Office = Microsoft.Office.Core

Namespace Model
''' <summary>
''' Sydadex Query persitente en un libro de Excel
''' </summary>
Public Class ExcelQuery

    Public Sub New(wb As ExcelInterop.Workbook, nodo As Microsoft.Office.Core.CustomXMLNode)


        XmlMapName = CStr(ExtensionesDeCustomXmlNode.GetAttribute(nodo, "XmlMapName"))
        ' SingleOrDefault leaves XmlMap as Nothing when no workbook map carries the saved name,
        ' and throws if more than one does.
        XmlMap = (From map As ExcelInterop.XmlMap In wb.XmlMaps
                  Select map).SingleOrDefault(Function(map) map.Name = XmlMapName)

        CatalogLocation = nodo.DeserializeAttribute(Of ValmeZo.IReadableFileLocation)("CatalogLocation", Nothing)

        ' A server location is swapped for a plain URI location built from its invariant address.
        If TypeOf CatalogLocation Is ValmeZo.SydadexServerLocation Then
            CatalogLocation = New ValmeZo.UriLocation(CatalogLocation.Cast(Of ValmeZo.SydadexServerLocation).InvariantAddress)
        End If

        Query = CStr(ExtensionesDeCustomXmlNode.GetAttribute(nodo, "Query"))
    End Sub

    Public Sub New(c As ValmeZo.Query, xmlMap As ExcelInterop.XmlMap, catLocation As IReadableFileLocation)

        Update(c, xmlMap, catLocation)

    End Sub

    Public Sub New(old As SydadexXMLPartBinding)
        XmlMap = old.XmlMap
        XmlMapName = old.XmlMapName
        Query = old.Query
        CatalogLocation = old.CatalogLocation
    End Sub

    Public Sub Update(c As ValmeZo.Query, xmlMap As ExcelInterop.XmlMap, catLocation As IReadableFileLocation)
        Me.XmlMap = xmlMap
        Me.XmlMapName = Me.XmlMap?.Name
        ' The stored text is the query's SydadexSqlSinGuids form passed through Zip, and ToXml
        ' persists this same string.
        Me.Query = c.SydadexSqlSinGuids().Zip()
        Me.CatalogLocation = catLocation
    End Sub

    Public Property XmlMap As ExcelInterop.XmlMap

    Public Property XmlMapName As String

    Public Property CatalogLocation As ValmeZo.IReadableFileLocation

    Public Property Query As String

    Public Function ToXml() As XElement

        Dim xExcelQuery = New XElement("ExcelQuery")

        xExcelQuery.AddAttribute("XmlMapName", XmlMapName)

        xExcelQuery.AddAttribute("Query", Query)
        xExcelQuery.AddAttribute("CatalogLocation", CatalogLocation.SydadexSerialize().EnUnaLinea())

        Return xExcelQuery
    End Function

End Class
End Namespace
