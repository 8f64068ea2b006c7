Imports ValmeZo
Imports Sydadex.Sql

''' <summary>
''' The dashboard as its reports and file see it.
''' </summary>
Public Interface IDashboard
    Inherits ICommonDashboard, IDocumentableTreeItemContainer
    Property Name As String
    ReadOnly Property Reports As IEnumerable(Of Report)
    Function FileContent() As String
End Interface

''' <summary>
''' An entry of the report explorer: a report or a folder of them.
''' </summary>
Public Interface IReportBase
    Inherits IDocumentableTreeItem
    Property Name As String
End Interface

Public Interface IReportContainer
    Inherits IReportBase, IContainer(Of IReportBase)
End Interface

Public Interface IReport
    Inherits IReportBase
    Property Sheets As List(Of Sheet)
    ReadOnly Property Dashboard As Dashboard
End Interface

<SDL("SHEET")>
Public Interface ISheet
    Inherits ICommonSheet
    Shadows Property Guid As String
    Shadows Property Name As String
    Property PropagationMode As PropagationMode
    Property Image As IImageBytes
    Property IsVisible As Boolean
    Property SheetPredicates As IEnumerable(Of IQueryPredicateBase)
    Property Layout As Layout
    Property Documentation As String
    <NoSerialize> Property Report As Report
End Interface

''' <summary>
''' How a selection in one panel filters the other panels of its sheet.
''' </summary>
Public Enum PropagationMode
    LeftToRight = 1
    AllPanels = 2
End Enum

''' <summary>
''' The chart colour palettes, named as the chart control names them; Default leaves the control's own.
''' </summary>
Public Enum ChartPalette
    [Default]
    Office
    Apex
    Aspect
    Civic
    Flow
    Grayscale
    Metro
    Solstice
    Urban
End Enum
