Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports ValmeZo
Imports ValmeZo.Language
Imports Sydadex.Sql

''' <summary>
''' A report of a dashboard: tabs of sheets, each with its panels, under the report's own filters.
''' </summary>
<SDL("REPORT")>
Public Class Report
    Implements IReport, ICommonReport, INotifyPropertyChanged

    ''' <summary>
    ''' Starts with no sheets and an empty filter set.
    ''' </summary>
    Public Sub New()
        Sheets = New ObservableCollection(Of Sheet)
        Predicados = New MultiPredicate
    End Sub

    Public Sub New(dashboard As Dashboard)
        Me.New()
        Me.Dashboard = dashboard
        ' A report built for a dashboard always starts with one sheet.
        NewSheet()
    End Sub

    Private _Name As String
    Public Property Name As String Implements IReportBase.Name, ICommonReport.Name
        Get
            Return _Name
        End Get
        Set(value As String)
            _Name = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Name)))
        End Set
    End Property

    Public Property IsVisible As Boolean = True

    ''' <summary>
    ''' Each new report gets an 8-character Guid.
    ''' </summary>
    Public Property Guid As String = Maths.CreateGuid(8) Implements IDocumentableTreeItem.Guid

    Public Property Documentation As String

    Public Property UrlDocumentation As String Implements IDocumentableTreeItem.UrlDocumentation

    <NoSerialize> Public Property Dashboard As Dashboard

    Private ReadOnly Property IReport_Dashboard As Dashboard Implements IReport.Dashboard
        Get
            Return Dashboard
        End Get
    End Property

    Private Property ICommonReport_Dashboard As ICommonDashboard Implements ICommonReport.Dashboard
        Get
            Return Dashboard
        End Get
        Set(value As ICommonDashboard)
            Dashboard = CType(value, Dashboard)
        End Set
    End Property

    Public Property Sheets As ObservableCollection(Of Sheet)

    Private Property IReport_Sheets As List(Of Sheet) Implements IReport.Sheets
        Get
            ' Returns a new list on each read, so adding to it leaves Sheets unchanged. Setting
            ' replaces the whole collection, and Nothing gives an empty one.
            Return Sheets.ToList
        End Get
        Set(value As List(Of Sheet))
            Sheets = New ObservableCollection(Of Sheet)(value.EmptyIfNull)
        End Set
    End Property

    Private Property CommonSheets As IEnumerable(Of ICommonSheet) Implements ICommonReport.CommonSheets
        Get
            Return Sheets
        End Get
        Set(value As IEnumerable(Of ICommonSheet))
        End Set
    End Property

    ''' <summary>
    ''' Filters of the whole report, applied to every panel of its sheets.
    ''' </summary>
    <NoSerialize> Public Property Predicados As MultiPredicate

    ''' <summary>
    ''' The report's filters as its file keeps them.
    ''' </summary>
    Public Property ReportPredicates As IEnumerable(Of IQueryPredicateBase)
        Get
            Return Predicados.SubPredicates
        End Get
        Set(value As IEnumerable(Of IQueryPredicateBase))
            ' Each set builds a new MultiPredicate that has none of the Catalog or
            ' ParameterDependent links Initialize gives, so Initialize must come after loading.
            Predicados = New MultiPredicate(value)
        End Set
    End Property

    <NoSerialize> Public ReadOnly Property Catalog As ICommonCatalog
        Get
            Return Dashboard?.Catalogo
        End Get
    End Property

    <NoSerialize> Public ReadOnly Property Panels As IEnumerable(Of DataPanel)
        Get
            ' Sheets whose Paneles is Nothing add nothing.
            Return Sheets.SelectMany(Function(s) s.Paneles.EmptyIfNull)
        End Get
    End Property

#Region "Sheets"

    Public Function NewSheet() As Sheet
        Return InsertNewSheet(Sheets.Count)
    End Function

    Public Function InsertNewSheet(index As Integer) As Sheet
        ' The name uses the count before the insert, whatever the index: with 2 sheets, inserting
        ' at 0 still formats the name with 3.
        Dim sheet As New Sheet(Me) With {.Name = String.Format(Literals.SheetParameter, Sheets.Count + 1)}
        sheet.RefreshGuid()
        Sheets.Insert(index, sheet)
        Return sheet
    End Function

    ''' <summary>
    ''' A copy of the sheet, with new Guids for it and its panels, placed right after it.
    ''' </summary>
    Public Function CopySheet(sheet As Sheet) As Sheet
        ' The sheet is cloned, given a new Guid and initialized with this report's catalog, and
        ' then its panels get new Guids. When sheet is not in this report, IndexOf gives -1 and
        ' the copy goes first.
        Dim copy As Sheet = sheet.SydadexClone()
        copy.RefreshGuid()
        copy.Initialize(Catalog, Me)
        copy.Paneles.ForEach(Sub(p) p.RefreshGuid())
        Sheets.Insert(Sheets.IndexOf(sheet) + 1, copy)
        Return copy
    End Function

    ''' <summary>
    ''' The report's enabled filters come first, then the sheet's. A sheet without filters adds
    ''' none.
    ''' </summary>
    Public Iterator Function PredicatesThatAffects(sheet As Sheet) As IEnumerable(Of PredicateBase)
        For Each p In Predicados.EnabledPredicates
            Yield p
        Next
        If sheet.Predicados IsNot Nothing Then
            For Each p In sheet.Predicados.EnabledPredicates
                Yield p
            Next
        End If
    End Function

#End Region

#Region "Execution"

    ''' <summary>
    ''' Runs the panels of the visible sheets whose query changed since they last ran.
    ''' </summary>
    Public Sub ExecutePendingPanels()
        ' Nothing runs until the dashboard is initialized. Parameters are asked for before any
        ' panel runs.
        If Dashboard Is Nothing OrElse Not Dashboard.IsInitialized Then Exit Sub
        Dashboard.RaisePreguntarParametrosSiDebe(Me)
        ' The panels are gathered into a list first, so the loop does not walk the live
        ' collections while panels run.
        For Each p In Sheets.Where(Function(s) s.EsVisible).SelectMany(Function(s) s.Paneles).ToList
            If p.TieneQueEjecutarse Then p.Ejecutar()
        Next
    End Sub

    ''' <summary>
    ''' Runs every panel of the report again.
    ''' </summary>
    Public Sub ExecuteAll()
        ' The seed changes first, so every panel counts as pending.
        ChangeRememberSydadexSqlSeed()
        ExecutePendingPanels()
    End Sub

    ''' <summary>
    ''' Changed when the parameters change, so that every panel runs again although its text is the same.
    ''' </summary>
    Friend Property SydadexSqlSeed As String = Maths.CreateGuid(8)

    Public Sub ChangeRememberSydadexSqlSeed()
        SydadexSqlSeed = Maths.CreateGuid(8)
    End Sub

    Public Sub ForgetColumnExpresionsCompatibility()
        ' Panels without a query are skipped.
        For Each p In Panels.Where(Function(panel) panel.Consulta IsNot Nothing)
            p.Consulta.Columns.ForEach(Sub(c) c.ForgetExpresionCompatibility())
        Next
    End Sub

#End Region

    ''' <summary>
    ''' The dashboard must not be Nothing. The report's filters are linked to its catalog, and the
    ''' dashboard becomes their parameter source, before each sheet is initialized with the same
    ''' catalog and this report.
    ''' </summary>
    Friend Sub Initialize(dashboard As Dashboard)
        Me.Dashboard = dashboard
        Predicados.Catalog = dashboard.Catalogo
        Predicados.ParameterDependent = dashboard
        For Each s In Sheets
            s.Initialize(dashboard.Catalogo, Me)
        Next
    End Sub

    Friend Sub UpdateCatalogOnChildren()
        ' Uses the catalog read through Dashboard, which is Nothing when no dashboard is set.
        Predicados.Catalog = Catalog
        Sheets.ForEach(Sub(s) s.UpdateCatalogOnChildren())
    End Sub

#Region "Documentation"

    Public Function IsDocumented() As Boolean Implements IDocumentable.IsDocumented
        Return Documentation.IsNotNullOrEmpty
    End Function

    Public Function ReadDocumentation() As String Implements IDocumentable.ReadDocumentation
        Return Documentation
    End Function

    Public Sub WriteDocumentation(text As String) Implements IDocumentable.WriteDocumentation
        Documentation = text
    End Sub

    ''' <summary>
    ''' Reports hang under their dashboard in the documentation tree.
    ''' </summary>
    Public Function DocumentationParent() As IDocumentableTreeItemContainer Implements IDocumentableTreeItem.DocumentationParent
        Return Dashboard
    End Function

#End Region

    ''' <summary>
    ''' In this class it is raised only by the Name setter.
    ''' </summary>
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
End Class
