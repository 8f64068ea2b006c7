' Extension methods on Excel XML maps that read and update the query stored for a map in its
' workbook's configuration. Each lookup goes from the map to its parent workbook, then to
' ExcelConfiguration and GetQueryOf. The stored query text is zipped: SelectStm and
' EsSydadexConsulta unzip it on every call and check that it is a valid select. SelectStm parses
' it, while EsSydadexConsulta only reports the result of the check. ActualizarBinding writes back
' through UpdateQuery on the same configuration object.
Imports Sydadex.Sql

Module ExtensionesDeXmlMap

  <System.Runtime.CompilerServices.Extension>
  Public Function SelectStm(ByVal map As Microsoft.Office.Interop.Excel.XmlMap) As Sydadex.Sql.SelectStm
    ' This is Nothing when no query is registered for the map, and the next check then returns
    ' Nothing.
    Dim zipped As String = map.Query
    If Not String.IsNullOrEmpty(zipped) Then
      Dim s As String = zipped.UnZip()
      ' Text that is not a valid select yields Nothing rather than an error.
      If s.IsValidSelect() Then Return s.ParseSingleSelect(Nothing, Nothing)
    End If
    Return Nothing
  End Function

  <System.Runtime.CompilerServices.Extension>
  Public Function EsSydadexConsulta(ByVal map As Microsoft.Office.Interop.Excel.XmlMap) As Boolean
    Dim zipped As String = map.Query
    If Not String.IsNullOrEmpty(zipped) Then
      Dim s As String = zipped.UnZip
      If s.IsValidSelect Then
        Return True
      End If
    End If
    Return False
  End Function

  <System.Runtime.CompilerServices.Extension>
  Public Function Query(ByVal map As Microsoft.Office.Interop.Excel.XmlMap) As String
    ' Returns Nothing when the configuration holds no query for this map.
    Return map.ExcelQuery?.Query
  End Function

  <System.Runtime.CompilerServices.Extension>
  Public Function CatalogLocation(ByVal map As Microsoft.Office.Interop.Excel.XmlMap) As Common.IReadableFileLocation
    Return map.ExcelQuery?.CatalogLocation
  End Function

  <System.Runtime.CompilerServices.Extension>
  Public Function ExcelQuery(ByVal map As Microsoft.Office.Interop.Excel.XmlMap) As Model.ExcelQuery
    Return map.WorkBook.ExcelConfiguration.GetQueryOf(map)
  End Function

  <System.Runtime.CompilerServices.Extension>
  Public Function Configuration(ByVal map As Microsoft.Office.Interop.Excel.XmlMap) As Model.QuanoRexConfiguration
    Return map.WorkBook.ExcelConfiguration
  End Function

  <System.Runtime.CompilerServices.Extension>
  Public Function WorkBook(ByVal map As Microsoft.Office.Interop.Excel.XmlMap) As Microsoft.Office.Interop.Excel.Workbook
    ' The cast assumes the map's Parent is a Workbook and raises InvalidCastException otherwise.
    Return DirectCast(map.Parent, Microsoft.Office.Interop.Excel.Workbook)
  End Function

  <System.Runtime.CompilerServices.Extension>
  Public Sub ActualizarBinding(ByVal map As Microsoft.Office.Interop.Excel.XmlMap, ByVal c As Common.Query, ByVal catLocation As Common.IReadableFileLocation)
    map.Configuration.UpdateQuery(map, c, catLocation)

  End Sub

End Module
