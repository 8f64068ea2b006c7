Imports System.Runtime.CompilerServices
Imports BellaLin.Models

''' <summary>
''' What the program asks the user about a report.
''' </summary>
Public Module ExtensionesDeReport

    ''' <summary>
    ''' Asks the values of the parameters that the report's panels use, when some is unset.
    ''' </summary>
    <Extension>
    Public Sub RequestParameters(report As Report)
        If report?.Dashboard Is Nothing Then Exit Sub
        Wpf.Paneles.PanelConfigurarParametros.ShowIfNeeded(report.Dashboard, report.Dashboard.ParametrosQueUsa(report), report.Catalog)
    End Sub

    ''' <summary>
    ''' A copy of the report, with its own Guid, placed right after it in the folder (or the
    ''' dashboard) that holds it.
    ''' </summary>
    <Extension>
    Public Sub Duplicate(report As Report)
        Dim copy As Report = report.SydadexClone()
        copy.Guid = Maths.CreateGuid(8)
        copy.Dashboard = report.Dashboard
        Dim container = report.Dashboard.AllReportsBase().OfType(Of Common.IContainer(Of IReportBase)).Concat({report.Dashboard}).First(Function(c) c.Items.Contains(report))
        Dim items = container.Items.ToList
        items.Insert(items.IndexOf(report) + 1, copy)
        container.Items = items
    End Sub

    ''' <summary>A user item folder's items with item added at the end.</summary>
    <Extension>
    Public Sub AddItem(folder As UserBusinessItem, item As UserBusinessItem)
        folder.Items = folder.Items.EmptyIfNull.Concat({item}).ToList
    End Sub

    ''' <summary>A user item folder's items with item placed before indexItem (at the end when indexItem is not there).</summary>
    <Extension>
    Public Sub InsertItem(folder As UserBusinessItem, item As UserBusinessItem, indexItem As UserBusinessItem)
        Dim items = folder.Items.EmptyIfNull.ToList
        Dim index = items.IndexOf(indexItem)
        items.Insert(If(index < 0, items.Count, index), item)
        folder.Items = items
    End Sub

    <Extension>
    Public Sub RemoveItem(folder As UserBusinessItem, item As UserBusinessItem)
        folder.Items = folder.Items.EmptyIfNull.Where(Function(i) i IsNot item).ToList
    End Sub

End Module
