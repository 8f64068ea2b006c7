Imports Sydadex.Sql

''' <summary>
''' Report Web
''' </summary>
<SDL("REPORT WEB")> Public Interface IReportWeb
  ''' <summary>
  ''' Name
  ''' </summary>
  Property Name As String

  ''' <summary>
  ''' Rows in the web
  ''' </summary>
  Property Rows As IEnumerable(Of IReportRow)
End Interface
