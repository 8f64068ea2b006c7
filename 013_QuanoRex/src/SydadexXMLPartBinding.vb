Imports ValmeZo
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.Excel

''' <summary>
''' A binding of the older "SydadexBindings" part: the query and catalog of one XML map of the
''' workbook. SaveConfiguration carries them into the QuanoRexConfiguration part.
''' </summary>
Public Class SydadexXMLPartBinding

    Public Sub New(wb As Workbook, node As CustomXMLNode)
        XmlMapName = CStr(node.GetAttribute("XmlMapName"))
        XmlMap = (From map As XmlMap In wb.XmlMaps).FirstOrDefault(Function(map) map.Name = XmlMapName)
        Query = CStr(node.GetAttribute("Query"))
        CatalogLocation = node.DeserializeAttribute(Of IReadableFileLocation)("CatalogLocation", Nothing)
    End Sub

    Public ReadOnly Property XmlMap As XmlMap

    Public ReadOnly Property XmlMapName As String

    Public ReadOnly Property Query As String

    Public ReadOnly Property CatalogLocation As IReadableFileLocation

End Class
