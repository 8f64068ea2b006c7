' Declares four linked interfaces that form a dashboard, report, sheet and panel tree, where each
' child points back to its parent. Every collection and back reference is marked NoSerialize.
' Guid, Name and IsReadOnly are the only members without that mark.
Imports Sydadex.Sql

Public Interface ICommonSheet
    Property Guid() As String
    Property Name() As String
    <NoSerialize> Property Report As ICommonReport
    <NoSerialize> Property Panels As IEnumerable(Of ICommonPanel)
End Interface

Public Interface ICommonReport
    Property Name() As String
    <NoSerialize> Property CommonSheets() As IEnumerable(Of ICommonSheet)
    <NoSerialize> Property Dashboard() As ICommonDashboard
End Interface

Public Interface ICommonDashboard
    Property Guid() As String
    Property IsReadOnly() As Boolean
    <NoSerialize> Property CommonReports() As IEnumerable(Of ICommonReport)
End Interface

Public Interface ICommonPanel
    Property Guid() As String
    Property Name() As String
    <NoSerialize> Property Sheet As ICommonSheet
End Interface
