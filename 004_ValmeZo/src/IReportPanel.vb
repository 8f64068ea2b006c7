Imports Sydadex.Sql

''' <summary>
''' Report Panel
''' </summary>
<SDL("REPORT PANEL")> Public Interface IReportPanel
  ''' <summary>
  ''' Name
  ''' </summary>
  Property Name As String

  ''' <summary>
  ''' Panel size
  ''' </summary>
  Property Width As PanelWidth

  ''' <summary>
  ''' Panel color
  ''' </summary>
  Property Color As String
End Interface
