' Pairs a sequence of report definitions with a sequence of file error strings. The interface
' carries the SDL name REPORT LIST, and the class is a plain holder of both.
Imports Sydadex.Sql
<SDL("REPORT LIST")>
Public Interface IReportList
    Property Reports As IEnumerable(Of IReportDefinition)
    Property FileErrors As IEnumerable(Of String)
End Interface

Public Class ReportList
    Implements IReportList
    Public Property Reports As IEnumerable(Of IReportDefinition) Implements IReportList.Reports
    Public Property FileErrors As IEnumerable(Of String) Implements IReportList.FileErrors
End Class
