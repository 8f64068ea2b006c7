' Keeps add-in settings inside an Excel workbook as custom XML parts and reads them back. Parts
' are picked by root element name, and the newest one, judged by its Datetime attribute, is the
' one used. ExcelConfiguration builds one configuration per workbook from the newest configuration
' part and keeps it in Configs. CargarSydadexBindings merges binding parts into that
' configuration. SaveConfiguration writes the configuration back as a new part, then deletes the
' older configuration parts and every binding part.
Imports System.Runtime.CompilerServices
Imports ValmeZo
Imports ValmeZo.Language
Imports QuanoRex.Model
Imports Sydadex.Sql
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.Excel

Public Module ExtensionesDeWorkBook

  Private Const RootElement As String = "SydadexBindings"
  ''' <summary>
  ''' Holds the configuration object for each open workbook, keyed by the Workbook object, so later
  ''' calls work on the same in-memory configuration until it is saved.
  ''' </summary>
  Friend Configs As New Dictionary(Of Workbook, QuanoRexConfiguration)
  Private Const DateTimeAttributeName As String = "Datetime"

  ''' <summary>
  ''' Obtiene entre las parts existentes del worbook las que tienen un elemento raíz con nombre dado. Las ordena en orden 
  ''' decreciente por fecha de generación, de modo que el elemento más reciente es el primero de la colección.
  ''' </summary>
  ''' <param name="wb"></param>
  ''' <param name="rootNodeName"></param>
  ''' <returns></returns>
  Private Function GetSydadexXMLParts(wb As Workbook, rootNodeName As String) As IEnumerable(Of CustomXMLPart)
    ' The attribute is compared as text. Because GenerarXMLPart writes it in ISO 8601 form, text
    ' order matches time order as long as all parts use that one format. Parts missing the
    ' attribute sort by an empty value.
    Return From part As CustomXMLPart In wb.CustomXMLParts
           Let doc = part.DocumentElement
           Where doc.BaseName = rootNodeName
           Order By doc.GetAttribute(DateTimeAttributeName) Descending
           Select part
  End Function

  Private Iterator Function GetCustomXMLNodes(wb As Workbook, rootNodeName As String, elementNodeName As String) As IEnumerable(Of CustomXMLNode)
    ' Only the newest matching part is read. Child nodes of older parts with the same root are
    ' ignored.
    Dim part = GetSydadexXMLParts(wb, rootNodeName).FirstOrDefault()
    If part Is Nothing Then Return
    For Each node As CustomXMLNode In part.DocumentElement.ChildNodes
      If node.BaseName = elementNodeName Then
        Yield node
      End If
    Next
  End Function

  Friend Function SydadexBindingsCustomXMLNodes(wb As Workbook) As IEnumerable(Of CustomXMLNode)
    Return GetCustomXMLNodes(wb, RootElement, "Binding")
  End Function

  Friend Function QuanoRexConfigurationCustomXMLNode(wb As Workbook) As CustomXMLNode
    Return QuanoRexConfigCustomXMLParts(wb).FirstOrDefault()?.DocumentElement
  End Function

  Friend Function SydadexBindingsCustomXMLParts(wb As Workbook) As IEnumerable(Of CustomXMLPart)
    Return GetSydadexXMLParts(wb, RootElement)
  End Function

  Friend Function QuanoRexConfigCustomXMLParts(wb As Workbook) As IEnumerable(Of CustomXMLPart)
    Return GetSydadexXMLParts(wb, "QuanoRexConfiguration")
  End Function

  <Extension>
  Public Iterator Function SydadexBindings(wb As Workbook) As IEnumerable(Of SydadexXMLPartBinding)
    For Each node In SydadexBindingsCustomXMLNodes(wb)
      Yield New SydadexXMLPartBinding(wb, node)
    Next
  End Function

  <Extension>
  Public Function ExcelConfiguration(wb As Workbook) As QuanoRexConfiguration
    ' If the workbook has no entry in Configs yet, this builds one from the newest configuration
    ' part, or an empty configuration when the workbook has none.
    Return Configs.GetOrAdd(wb, Function()
                                  Dim part = QuanoRexConfigurationCustomXMLNode(wb)
                                  If part IsNot Nothing Then
                                    Return New QuanoRexConfiguration(part, wb)
                                  Else
                                    Return New QuanoRexConfiguration(wb)
                                  End If
                                End Function)
  End Function

  ''' <summary>
  ''' Consulta existente en el workbook
  ''' </summary>
  ''' <param name="wb"></param>
  ''' <returns></returns>
  <Extension>
  Public Function Loads(wb As Workbook) As IEnumerable(Of Load)
    Return wb.ExcelConfiguration.Loads.EmptyIfNull()
  End Function

  <Extension()>
  Public Function DefaultCatalogLocation(wb As Workbook) As IReadableFileLocation
    Return wb.ExcelConfiguration.DefaultCatalog
  End Function

  ''' <summary>
  ''' Lee todos los SydadexBindings existentes y los aplica sobre el workbook
  ''' </summary>
  ''' <param name="wb"></param>
  <Extension()>
  Public Sub CargarSydadexBindings(wb As Workbook)
    Dim o = ExcelConfiguration(wb)
    ' Binding parts take priority. Each binding whose map is found updates its query. Without
    ' binding parts, the stored queries are only checked for missing maps, and nothing is changed.
    If SydadexBindingsCustomXMLParts(wb).IsNotNullOrEmpty Then
      For Each b In SydadexBindings(wb)
        If b.XmlMap Is Nothing Then
          UserInteraction.BoxWarning(String.Format(Literals.CouldNotLocateTheMappingParameter, b.XmlMapName))
        Else
          o.UpdateQuery(b)
        End If
      Next
    Else
      For Each q In o.Queries.EmptyIfNull
        If q.XmlMap Is Nothing Then
          UserInteraction.BoxWarning(String.Format(Literals.CouldNotLocateTheMappingParameter, q.XmlMapName))
        End If
      Next

    End If
  End Sub

  <Extension>
  Public Sub RemoveXmlMap(wb As Workbook, map As XmlMap)
    ' The connection is read from the map before map.Delete runs, because the map cannot be
    ' queried once it is deleted.
    wb.ExcelConfiguration.RemoveQueryOfMap(map)
    Dim conn = map.WorkbookConnection
    If conn IsNot Nothing Then conn.Delete()
    map.Delete()
  End Sub

  ''' <summary>
  ''' Graba toda la configuración QuanoRex sobre el libro.
  ''' </summary>
  ''' <param name="wb"></param>
  <Extension()>
  Public Sub SaveConfiguration(wb As Workbook)
    If wb Is Nothing Then Return
    Dim config = ExcelConfiguration(wb)
    ' Queries are rebuilt from the current XML maps first, so the saved XML reflects the maps as
    ' they are now.
    config.ConsolideQueriesFromXmlMaps()

    SaveConfiguration(wb, config)

    ' Binding parts are deleted once their content is in the saved configuration, so the next
    ' CargarSydadexBindings takes its no-bindings branch. ToList takes a snapshot first, because
    ' the query reads the same collection that Delete changes.
    Dim parts = SydadexBindingsCustomXMLParts(wb).ToList
    For Each p In parts
      p.Delete()
    Next
  End Sub

  ''' <summary>
  ''' Graba la configuración dada sobre el libro
  ''' </summary>
  ''' <param name="wb"></param>
  ''' <param name="config"></param>
  <Extension()>
  Public Sub SaveConfiguration(wb As Workbook, config As QuanoRexConfiguration)
    If wb Is Nothing Then Return

    ' The new part is added before the old ones are deleted, so old parts are removed only once
    ' the new one exists.
    Dim added = wb.CustomXMLParts.Add(GenerateQuanoRexConfigurationCustomXml(wb, config))

    ' Only the part just added is kept; every other configuration part is deleted.
    Dim parts = QuanoRexConfigCustomXMLParts(wb).Where(Function(p) p.Id <> added.Id).ToList
    For Each p In parts
      p.Delete()
    Next
  End Sub

  Private Function GenerarXMLPart(wb As Workbook, rootElementName As String) As XElement
    Return GenerarXMLPart(wb, New XElement(rootElementName))
  End Function

  Private Function GenerarXMLPart(wb As Workbook, rootElement As XElement) As XElement
    ' Under testing a fixed timestamp is used, so the generated XML is the same on every run.
    Dim fecha = If(CurrentDomain.IsTesting, New DateTime(2020, 1, 23, 1, 2, 3, 4), Date.Now)
    rootElement.AddAttribute(DateTimeAttributeName, Iso8601(fecha))
    ' Wrapping the root in an XDocument gives rootElement a non-null Document, which
    ' GenerateQuanoRexConfigurationCustomXml serializes.
    Dim declaration As New XDeclaration("1.0", "utf-8", Nothing)
    Dim document As New XDocument(declaration, rootElement)
    Return rootElement
  End Function

  <Extension()>
  Public Function GenerateQuanoRexConfigurationCustomXml(wb As Workbook, config As QuanoRexConfiguration) As String
    ' The Datetime attribute goes on the root returned by config.ToXml. The whole document,
    ' including the declaration, is then serialized.
    Return GenerarXMLPart(wb, config.ToXml()).Document.ToXml()
  End Function

  <Extension()>
  Public Function GenerateQuanoRexConfigurationCustomXml(wb As Workbook) As String
    Return GenerateQuanoRexConfigurationCustomXml(wb, ExcelConfiguration(wb))
  End Function

  Public Sub UpdateAll(wb As Workbook, engine As EngineContext)
    engine.Execute(New UpdateWorkBookAction(wb))
    ' Saving after the update also deletes any binding parts, as SaveConfiguration does.
    SaveConfiguration(wb)
  End Sub

  <Extension>
  Public Function FindTableByName(wb As Workbook, tableName As String) As ListObject
    ' Returns Nothing when no table in any sheet has exactly this name.
    Return ListObjects(wb).FirstOrDefault(Function(lo) lo.Name = tableName)
  End Function

  <Extension>
  Public Iterator Function AllPivotTables(wb As Workbook) As IEnumerable(Of PivotTable)
    For Each ws As Worksheet In wb.Sheets
      ' PivotTables() returns Object, so it is cast before it is enumerated.
      For Each pt As PivotTable In CType(ws.PivotTables(), PivotTables)
        Yield pt
      Next
    Next
  End Function

  ''' <summary>
  ''' Todos los ListObject del workbook, fusionando la colección de cada hoja del workbook
  ''' </summary>
  ''' <param name="wb"></param>
  ''' <returns></returns>
  <Extension>
  Public Iterator Function ListObjects(wb As Workbook) As IEnumerable(Of ListObject)
    For Each ws As Worksheet In wb.Sheets
      Dim temporalName = wb.Names.Cast(Of Object)().FirstOrDefault(Function(n) n IsNot Nothing)
      For Each lo As ListObject In ws.ListObjects
        Yield lo
      Next
    Next
  End Function

End Module
