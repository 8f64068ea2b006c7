Imports Sydadex.Sql

''' <summary>
''' Report Row
''' </summary>
<SDL("REPORT ROW")> Public Interface IReportRow
  ''' <summary>
  ''' Name
  ''' </summary>
  Property Name As String

  ''' <summary>
  ''' Panels in the row
  ''' </summary>
  Property Items As IEnumerable(Of IReportPanel)
End Interface
