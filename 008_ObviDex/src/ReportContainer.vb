Imports ValmeZo
Imports Sydadex.Sql

''' <summary>
''' A folder of the report explorer, holding reports and other folders.
''' </summary>
<SDL("REPORT FOLDER")>
Public Class ReportContainer
    Implements IReportContainer

    ''' <summary>
    ''' Starts as an empty array, so IsDocumented can call Items.Any on a new folder before any
    ''' items are set.
    ''' </summary>
    Public Property Name As String Implements IReportBase.Name

    Public Property Items As IEnumerable(Of IReportBase) = {} Implements IContainer(Of IReportBase).Items

    <NoSerialize> Public Property Parent As IReportBase Implements IContainer(Of IReportBase).Parent

    <NoSerialize> Public Property Dashboard As Dashboard

    Public Property Guid As String = Maths.CreateGuid(8) Implements IDocumentableTreeItem.Guid

    Public Property Documentation As String

    Public Property UrlDocumentation As String Implements IDocumentableTreeItem.UrlDocumentation

    Public Function IsDocumented() As Boolean Implements IDocumentable.IsDocumented
        ' A folder counts as documented when its own text is set or when any item inside it is
        ' documented. Each item applies its own rule, so nested folders are checked through the
        ' whole tree. For example, a folder with no text whose sub-folder holds one documented
        ' report returns True.
        Return Documentation.IsNotNullOrEmpty OrElse Items.Any(Function(i) i.IsDocumented)
    End Function

    Public Function ReadDocumentation() As String Implements IDocumentable.ReadDocumentation
        Return Documentation
    End Function

    Public Sub WriteDocumentation(text As String) Implements IDocumentable.WriteDocumentation
        Documentation = text
    End Sub

    Public Function DocumentationParent() As IDocumentableTreeItemContainer Implements IDocumentableTreeItem.DocumentationParent
        ' Returns the Dashboard property, not Parent, so the result is Nothing until Dashboard has
        ' been set.
        Return Dashboard
    End Function

End Class
