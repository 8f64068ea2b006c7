Imports System.Runtime.CompilerServices
Imports ValmeZo
Imports ValmeZo.Language
Imports Sydadex.Sql

''' <summary>
''' The dashboard and its folders as containers of reports.
''' </summary>
Public Module ExtensionesDeReportContainer

    ''' <summary>
    ''' Links the reports and folders to their dashboard, without a catalog to load them with.
    ''' </summary>
    <Extension>
    Public Sub SetParents(items As IEnumerable(Of IReportBase), dashboard As Dashboard)
        For Each item In items.EmptyIfNull
            If TypeOf item Is Report Then
                DirectCast(item, Report).Dashboard = dashboard
            ElseIf TypeOf item Is ReportContainer Then
                DirectCast(item, ReportContainer).Dashboard = dashboard
                DirectCast(item, ReportContainer).Items.ForEach(Sub(i) If TypeOf i Is ReportContainer Then DirectCast(i, ReportContainer).Parent = item)
                DirectCast(item, ReportContainer).Items.SetParents(dashboard)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Links the reports to their dashboard and initializes their sheets and panels with its catalog.
    ''' </summary>
    <Extension>
    Public Sub Initialize(items As IEnumerable(Of IReportBase), dashboard As Dashboard)
        items.SetParents(dashboard)
        items.ActualReports.ForEach(Sub(r) r.Initialize(dashboard))
    End Sub

    <Extension>
    Public Iterator Function AllReportsBase(items As IEnumerable(Of IReportBase)) As IEnumerable(Of IReportBase)
        For Each item In items.EmptyIfNull
            Yield item
            If TypeOf item Is IReportContainer Then
                For Each child In DirectCast(item, IReportContainer).Items.AllReportsBase
                    Yield child
                Next
            End If
        Next
    End Function

    <Extension>
    Public Sub AddItem(container As IContainer(Of IReportBase), item As IReportBase)
        container.Items = container.Items.EmptyIfNull.Concat({item}).ToList
    End Sub

    ''' <summary>
    ''' Puts item right after position; at the start when position is not in the container.
    ''' </summary>
    <Extension>
    Public Sub InsertItem(container As IContainer(Of IReportBase), item As IReportBase, position As IReportBase)
        Dim list = container.Items.EmptyIfNull.ToList
        list.Insert(list.IndexOf(position) + 1, item)
        container.Items = list
    End Sub

    <Extension>
    Public Sub RemoveItem(container As IContainer(Of IReportBase), item As IReportBase)
        container.Items = container.Items.EmptyIfNull.Where(Function(i) i IsNot item).ToList
    End Sub

    ''' <summary>
    ''' Adds a report read from another dashboard file to the container, initialized against the
    ''' catalog of the container's dashboard.
    ''' </summary>
    <Extension>
    Public Function ImportReport(container As IContainer(Of IReportBase), report As Report) As Report
        Dim dashboard As Dashboard = If(TryCast(container, Dashboard), TryCast(container, ReportContainer)?.Dashboard)
        report.Initialize(dashboard)
        container.AddItem(report)
        Return report
    End Function

    ''' <summary>
    ''' Turns an error reading a catalog into the message the user sees.
    ''' </summary>
    <Extension>
    Public Sub HandleReadCatalogErrors(ex As Exception, location As IReadableFileLocation)
        If TypeOf ex Is IO.FileNotFoundException OrElse TypeOf ex Is IO.DirectoryNotFoundException Then
            Throw New SydadexException(Literals.NoCatalogFoundOnTheSpecifiedRoute, ex)
        ElseIf TypeOf ex Is Net.WebException Then
            Throw New SydadexException(String.Format(Literals.RemoteCatalogInnaccesibleParameterBetweenParenthesesCheckInternetConnectionAndRemoteCatalogAddress, location?.Localizator), ex)
        End If
        Throw New SydadexException(String.Format(Literals.TheCatalogParameterBetweenParenthesesIsBadDefined, location?.Localizator), ex)
    End Sub

End Module
