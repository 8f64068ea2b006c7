' WindowContent is a templated WPF control that hosts a dashboard: a catalog navigator, a report
' tree and a presenter that shows one report's layout. Setting Dashboard hooks its
' parameter-request event, builds a ReportViewModel for each actual report, and opens a default
' report once the main window has loaded. Each change of SelectedReportViewModel saves the
' outgoing layout and requests parameters. It then shows the report's ReportDisposition, reusing
' an existing one or instantiating a new one from the template's ReportTemplate. Until
' OnApplyTemplate has found the template parts, loading a disposition does nothing, so
' OnApplyTemplate repeats the load.
Imports ValmeZo
Imports Sydadex.Sql

Public Class WindowContent
    Inherits System.Windows.Controls.Control
    Implements Wpf.Reports.IExpressionReceiver, Wpf.Reports.IControlWithCatalogView
    ''' <summary>
    ''' Loads the theme dictionary from the component resource and overrides TemplateProperty
    ''' metadata, so the entry keyed by the WindowContent type becomes the default Template for
    ''' every instance.
    ''' </summary>
    Shared Sub New()
        ' forces the inicialización of the themeDictionay
        ' https://msdn.microsoft.com/en-us/library/system.windows.controls.control.defaultstyleproperty(v=vs.110).aspx
        Dim themeDictionary As New System.Windows.ResourceDictionary
        themeDictionary.Source = New Uri("pack://application:,,,/BellaLin;component/View/Themes/WindowContentTemplate.xaml", UriKind.Absolute)
        WindowContent.TemplateProperty.OverrideMetadata(GetType(WindowContent), _
                                        New FrameworkPropertyMetadata(themeDictionary(GetType(WindowContent))))
    End Sub

    Public Shared ReadOnly ShowPredicatesProperty As DependencyProperty = DependencyProperty.Register(NameOf(ShowPredicates), GetType(Boolean), GetType(WindowContent))
    Public Property ShowPredicates As Boolean
        Get
            Return CType(GetValue(ShowPredicatesProperty), Boolean)
        End Get
        Set(value As Boolean)
            SetValue(ShowPredicatesProperty, value)
        End Set
    End Property
    Public Shared ReadOnly CatalogProperty As DependencyProperty = DependencyProperty.Register(NameOf(Catalog), GetType(ICommonCatalog), GetType(WindowContent))
    Public Property Catalog As ICommonCatalog
        Get
            Return CType(GetValue(CatalogProperty), ICommonCatalog)
        End Get
        Set(value As ICommonCatalog)
            SetValue(CatalogProperty, value)
        End Set
    End Property
    ''' <summary>
    ''' The catalog starts expanded unless a binding or setter says otherwise.
    ''' </summary>
    Public Shared ReadOnly IsCatalogExpandedProperty As DependencyProperty = DependencyProperty.Register(NameOf(IsCatalogExpanded), GetType(Boolean), GetType(WindowContent), New FrameworkPropertyMetadata(True))
    Public Property IsCatalogExpanded As Boolean
        Get
            Return CType(GetValue(IsCatalogExpandedProperty), Boolean)
        End Get
        Set(value As Boolean)
            SetValue(IsCatalogExpandedProperty, value)
        End Set
    End Property
    Public Shared ReadOnly IsCatalogVisibleProperty As DependencyProperty = DependencyProperty.Register(NameOf(IsCatalogVisible), GetType(Boolean), GetType(WindowContent), New FrameworkPropertyMetadata(True, AddressOf OnIsCatalogVisiblePropertyChanged))
    ''' <summary>
    ''' The count is recomputed from Dashboard and not from the flag, so toggling visibility only
    ''' refreshes DashboardReportsCount.
    ''' </summary>
    Private Shared Sub OnIsCatalogVisiblePropertyChanged(wc As WindowContent, e As DependencyPropertyChangedEventArgs)
        wc.UpdateReportsCount()
    End Sub
    Public Property IsCatalogVisible As Boolean
        Get
            Return CType(GetValue(IsCatalogVisibleProperty), Boolean)
        End Get
        Set(value As Boolean)
            SetValue(IsCatalogVisibleProperty, value)
        End Set
    End Property
    ''' <summary>
    ''' The navigator starts on the catalog view, and several methods below switch back to it.
    ''' </summary>
    Public Shared ReadOnly SelectedNavigatorViewProperty As DependencyProperty = DependencyProperty.Register(NameOf(SelectedNavigatorView), GetType(DashboardNavigatorViews), GetType(WindowContent), New FrameworkPropertyMetadata(DashboardNavigatorViews.Catalog))
    Public Property SelectedNavigatorView As DashboardNavigatorViews
        Get
            Return GetValue(SelectedNavigatorViewProperty)
        End Get
        Set(value As DashboardNavigatorViews)
            SetValue(SelectedNavigatorViewProperty, value)
        End Set
    End Property

    Public Shared ReadOnly DashboardProperty As DependencyProperty = DependencyProperty.Register(NameOf(Dashboard), GetType(Models.Dashboard), GetType(WindowContent), New FrameworkPropertyMetadata(AddressOf OnDashboardChanged))
    Public Property Dashboard As Models.Dashboard
        Get
            Return CType(GetValue(DashboardProperty), Models.Dashboard)
        End Get
        Set(value As Models.Dashboard)
            SetValue(DashboardProperty, value)
        End Set
    End Property
    ''' <summary>
    ''' Order matters: cached view models are cleared before the event handler moves from the old
    ''' dashboard to the new one. The new list then holds one ReportViewModel per ActualReports
    ''' entry. A default report opens at once only if the MainWindow ancestor is already loaded or a
    ''' test is running; otherwise opening waits for that window's Loaded event. Clearing the
    ''' dashboard also clears the selection, which saves the current layout through coercion.
    ''' </summary>
    Private Shared Sub OnDashboardChanged(wc As WindowContent, e As DependencyPropertyChangedEventArgs)
        wc.GoToDashboardHomeCommand.RaiseCanExecuteChanged()
        wc.UpdateReportsCount()
        wc.ReportsViewModels = Nothing
        ' Unhooking the old dashboard stops its parameter requests from reaching this control
        ' after it has been replaced.
        If e.OldValue IsNot Nothing Then RemoveHandler CType(e.OldValue, Models.Dashboard).NecesitaEstablecerParametros, AddressOf wc.OnDashboardReportNeedRequestParameters
        If e.NewValue IsNot Nothing Then
            AddHandler CType(e.NewValue, Models.Dashboard).NecesitaEstablecerParametros, AddressOf wc.OnDashboardReportNeedRequestParameters
            wc.ReportsViewModels = New List(Of ReportViewModel)(From rep In wc.Dashboard.ActualReports Select New ReportViewModel(rep, wc))
            ' The enclosing MainWindow's load state decides whether the default report opens now
            ' or later.
            Dim mw = wc.LogicalTreeAncestor(Of MainWindow)()
            If CType(mw, FrameworkElement).IsLoaded OrElse CurrentDomain.IsTesting Then
                wc.OpenDefaultReport()
            Else
                AddHandler CType(mw, FrameworkElement).Loaded, AddressOf wc.OnMainWindowLoaded
            End If
        Else
            wc.SelectedReportViewModel = Nothing
        End If
    End Sub
    Private Shared ReadOnly DashboardReportsCountPropertyKey As DependencyPropertyKey = DependencyProperty.RegisterReadOnly(NameOf(DashboardReportsCount), GetType(Integer), GetType(WindowContent), New FrameworkPropertyMetadata)
    Public Shared ReadOnly DashboardReportsCountProperty As DependencyProperty = DashboardReportsCountPropertyKey.DependencyProperty
    Public ReadOnly Property DashboardReportsCount As Integer
        Get
            Return CType(GetValue(DashboardReportsCountProperty), Integer)
        End Get
    End Property


    ''' <summary>
    ''' Writes through the private key because the count is read-only from outside; a Nothing
    ''' dashboard or Nothing ActualReports gives 0.
    ''' </summary>
    Private Sub UpdateReportsCount()
        If Dashboard?.ActualReports IsNot Nothing Then
            SetValue(DashboardReportsCountPropertyKey, Dashboard.ActualReports.Count)
        Else
            SetValue(DashboardReportsCountPropertyKey, 0)
        End If
    End Sub
    Public Shared ReadOnly SelectedReportViewModelProperty As DependencyProperty = DependencyProperty.Register(NameOf(SelectedReportViewModel), GetType(ReportViewModel), GetType(WindowContent), New FrameworkPropertyMetadata(AddressOf OnSelectedReportViewChanged, AddressOf OnSelectedReportViewModelCoerceValue))
    Public Property SelectedReportViewModel As ReportViewModel
        Get
            Return CType(GetValue(SelectedReportViewModelProperty), ReportViewModel)
        End Get
        Set(value As ReportViewModel)
            SetValue(SelectedReportViewModelProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' Runs before each SelectedReportViewModel change. When the value differs from the current
    ''' one, the outgoing report's layouts are saved, and a new ReportViewModel gets its report
    ''' asked for parameters. Assigning the same instance again skips both. The value itself is
    ''' always returned unchanged.
    ''' </summary>
    Private Shared Function OnSelectedReportViewModelCoerceValue(wc As WindowContent, value As Object) As Object
        If wc.SelectedReportViewModel IsNot value Then
            wc.SaveLayout()
            If TypeOf (value) Is ReportViewModel Then
                ExtensionesDeReport.RequestParameters(CType(value, ReportViewModel).Report)
            End If
        End If
        Return value
    End Function
    ''' <summary>
    ''' After the change, the presenter shows the new report's disposition. Under test, bindings are
    ''' evaluated at once because no render pass runs. The refresh command's CanExecute is
    ''' re-queried because it depends on there being a selection.
    ''' </summary>
    Private Shared Sub OnSelectedReportViewChanged(wc As WindowContent, e As DependencyPropertyChangedEventArgs)
        wc.LoadReportDisposition(CType(e.NewValue, ReportViewModel))
        If CurrentDomain.IsTesting Then
            Dim disposition = wc.ReportDisposition
            If disposition IsNot Nothing Then Wpf.ExtensionesDeFrameworkElement.ForceEvaluateBindings(disposition)
        End If
        wc.ReexecuteQueriesCommand.RaiseCanExecuteChanged()
    End Sub
    Private Shared ReadOnly ReportDispositionPropertyKey As DependencyPropertyKey = DependencyProperty.RegisterReadOnly(NameOf(ReportDisposition), GetType(ReportDisposition), GetType(WindowContent), New FrameworkPropertyMetadata)
    Public Shared ReadOnly ReportDispositionProperty As DependencyProperty = ReportDispositionPropertyKey.DependencyProperty
    Public ReadOnly Property ReportDisposition As ReportDisposition
        Get
            Return CType(GetValue(ReportDispositionProperty), ReportDisposition)
        End Get
    End Property

    ''' <summary>
    ''' Cache of view models, one per report, rebuilt whenever Dashboard changes;
    ''' ReportViewModelFromReport adds entries for reports not yet seen, such as new ones.
    ''' </summary>
    Public Property ReportsViewModels As List(Of ReportViewModel)
    Private _ReportTemplate As DataTemplate
    Private _ReportPresenter As ContentPresenter
    Private _TreeViewReports As Wpf.Controls.TreeViewExtendido
    Private _CatalogViewer As Wpf.Reports.ControlCatalogo

    ''' <summary>
    ''' Under test there is no layout pass, so the template is applied right away to create the
    ''' parts.
    ''' </summary>
    Public Sub New()
        If CurrentDomain.IsTesting Then ApplyTemplate()
    End Sub

    ''' <summary>
    ''' Resolves the ReportTemplate resource and the named template parts, and routes the catalog's
    ''' double-click to the selected report's predicates. The final call shows any report that was
    ''' selected before the template existed.
    ''' </summary>
    Public Overrides Sub OnApplyTemplate()
        MyBase.OnApplyTemplate()
        _ReportTemplate = CType(Template.Resources("ReportTemplate"), DataTemplate)
        _ReportPresenter = CType(Template.FindName("PART_ReportPresenter", Me), ContentPresenter)
        _TreeViewReports = CType(Template.FindName("PART_TreeViewReports", Me), Wpf.Controls.TreeViewExtendido)
        _CatalogViewer = CType(Template.FindName("PART_CatalogViewer", Me), Wpf.Reports.ControlCatalogo)
        AddHandler _CatalogViewer.ObjetoFiltradoDoubleClick, AddressOf OnCatalogFilteredObjectDoubleClick
        If CurrentDomain.IsTesting Then Wpf.ExtensionesDeFrameworkElement.ForceEvaluateBindings(_CatalogViewer)
        LoadReportDisposition(SelectedReportViewModel)
    End Sub
    ''' <summary>
    ''' Dispatcher.Invoke runs the request synchronously on the control's thread, so a raise from
    ''' another thread waits until parameters have been requested.
    ''' </summary>
    Private Sub OnDashboardReportNeedRequestParameters(report As Models.Report)
        Dispatcher.Invoke(
            Sub()
                ExtensionesDeReport.RequestParameters(report)
            End Sub)
    End Sub

    ''' <summary>
    ''' With no reports a new one is created, and with exactly one it is opened. Otherwise the first
    ''' visible report opens, or the first report when none is visible; e.g. hidden A, visible B,
    ''' visible C opens B. Only the first two cases switch the navigator to the catalog.
    ''' </summary>
    Private Sub OpenDefaultReport()
        If Dashboard.ActualReports.Count = 0 Then
            SelectedNavigatorView = DashboardNavigatorViews.Catalog
            NewReport()
        ElseIf Dashboard.ActualReports.Count = 1 Then
            SelectedNavigatorView = DashboardNavigatorViews.Catalog
            OpenReport(Dashboard.ActualReports.FirstOrDefault)
        Else
            ' Se carga el primer reporte que debe estar visible
            Dim rep As Models.Report = Dashboard.ActualReports.FirstOrDefault(Function(rep_ As Models.Report) rep_.IsVisible)
            If rep Is Nothing Then rep = Dashboard.ActualReports.First
            OpenReport(rep)
        End If
    End Sub

    ''' <summary>
    ''' One-shot: the handler removes itself so later Loaded events do not reopen the default
    ''' report, then refreshes the report tree and the selected report.
    ''' </summary>
    Private Sub OnMainWindowLoaded(sender As Object, e As RoutedEventArgs)
        RemoveHandler CType(sender, MainWindow).Loaded, AddressOf OnMainWindowLoaded

        OpenDefaultReport()
        RaiseDashboardPropertyChangedHierarchically()
    End Sub
    ''' <summary>
    ''' Before the template is applied, the presenter is Nothing and nothing happens. Each view
    ''' model keeps the disposition created for it, so revisiting a report reuses the same element
    ''' and its layout. Only the first visit instantiates ReportTemplate, timed through LogTime. The
    ''' read-only ReportDisposition property then mirrors whatever the presenter shows, including
    ''' Nothing.
    ''' </summary>
    Private Sub LoadReportDisposition(viewModel As ReportViewModel)
        If _ReportPresenter IsNot Nothing Then
            If viewModel Is Nothing Then
                _ReportPresenter.Content = Nothing
            ElseIf viewModel.ReportDisposition IsNot Nothing Then
                _ReportPresenter.Content = viewModel.ReportDisposition
            Else
                LogTime.Log($"Load {GetType(ReportDisposition).Name}",
                    Sub()
                        ' DataContext is set before the element is cached and shown, so its
                        ' bindings resolve against this view model.
                        Dim disposition = CType(_ReportTemplate.LoadContent, ReportDisposition)
                        disposition.DataContext = viewModel
                        viewModel.ReportDisposition = disposition
                        _ReportPresenter.Content = disposition
                    End Sub)
            End If
            SetValue(ReportDispositionPropertyKey, _ReportPresenter.Content)
        End If
    End Sub
    ''' <summary>
    ''' Returns the first ReportDisposition in the presenter's visual tree; the viewModel argument
    ''' is only checked for Nothing.
    ''' </summary>
    Private Function ReportDispositionFromReportViewModel(viewModel As ReportViewModel) As ReportDisposition
        If _ReportPresenter IsNot Nothing AndAlso viewModel IsNot Nothing Then
            Return _ReportPresenter.VisualTreeChilds(Of ReportDisposition)().FirstOrDefault
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Drops the double-clicked filtered object onto the selected report's predicates, targeting
    ''' the selected sheet when there is one; with no report selected the click is ignored.
    ''' </summary>
    Private Sub OnCatalogFilteredObjectDoubleClick(sender As Object, objetoFiltrado As Common.ObjetoFiltrado)
        If SelectedReportViewModel IsNot Nothing Then
            SelectedReportViewModel.Predicates.DropItem(objetoFiltrado, Nothing, SelectedReportViewModel.SelectedSheetView?.Sheet)
        End If
    End Sub

    ''' <summary>
    ''' Enabled only while a report is selected; OnSelectedReportViewChanged raises
    ''' CanExecuteChanged so the command tracks the selection.
    ''' </summary>
    Public ReadOnly Property ReexecuteQueriesCommand As New Wpf.Comando(Common.Language.Literals.UpdateReport, Sub() ExecuteAll(), Function() SelectedReportViewModel IsNot Nothing)
    ''' <summary>
    ''' Logs the action and lets the dashboard reload its catalog if needed. When the selected
    ''' report's panels use any variables, the parameter panel is offered for that report's
    ''' parameters. Then all of the report's queries run again.
    ''' </summary>
    Private Sub ExecuteAll()
        SessionInformation.Add(Common.Language.Literals.UpdateReport)
        Dashboard.RecargarCatalogoSiDebe()
        If Dashboard.VariablesQueUsa(SelectedReportViewModel.Report.Panels).Count > 0 Then
            Wpf.Paneles.PanelConfigurarParametros.ShowIfNeeded(Dashboard, Dashboard.ParametrosQueUsa(SelectedReportViewModel.Report), Catalog)
        End If
        SelectedReportViewModel.ExecuteAll()
    End Sub
    ''' <summary>
    ''' Enabled only while a dashboard is set; OnDashboardChanged raises CanExecuteChanged.
    ''' </summary>
    Public ReadOnly Property GoToDashboardHomeCommand As New Wpf.Comando(Common.Language.Literals.Start, Sub() GoToDashboardHome(), Function() Dashboard IsNot Nothing)
    Public ReadOnly Property NewReportCommand As New Wpf.Comando(Common.Language.Literals.NewReport, Sub() NewReport())

    ''' <summary>
    ''' Dashboard.NewReport supplies the report, and OpenReport then creates and caches its view
    ''' model because none exists yet.
    ''' </summary>
    Private Sub NewReport()
        OpenReport(Dashboard.NewReport)
    End Sub
    ''' <summary>
    ''' The command parameter is the report to open; a Nothing parameter disables the command.
    ''' </summary>
    Public ReadOnly Property OpenReportCommand As New Wpf.Comando(Sub(rep As Models.Report) OpenReport(rep), Function(reportToOpen) reportToOpen IsNot Nothing)

    Public Sub OpenReport(report As Models.Report)
        ' Assigning the property runs the coercion (layout save, parameter request) and then loads
        ' the report's disposition.
        SelectedReportViewModel = CType(ReportViewModelFromReport(report), ReportViewModel)
    End Sub
    ''' <summary>
    ''' The sheet is marked selected before its report's view model is selected, so that state is
    ''' already set when the report is shown.
    ''' </summary>
    Public Sub OpenSheet(sheet As Models.Sheet)
        sheet.SetSelected
        OpenReport(sheet.Report)
    End Sub
    ''' <summary>
    ''' Looks up the cached view model by reference to the report. A miss creates and caches a new
    ''' one, so repeated opens return the same instance. A Nothing report gives Nothing.
    ''' </summary>
    Friend Function ReportViewModelFromReport(report As Models.Report)
        If report Is Nothing Then Return Nothing
        Dim vm = ReportsViewModels.FirstOrDefault(Function(vm_) vm_.Report Is report)
        If vm Is Nothing Then
            vm = New ReportViewModel(report, Me)
            ReportsViewModels.Add(vm)
        End If
        Return vm
    End Function
    ''' <summary>
    ''' Refreshes the report tree from its root node and raises the selected report's property
    ''' notifications; either one may be absent.
    ''' </summary>
    Public Sub RaiseDashboardPropertyChangedHierarchically()
        _TreeViewReports.NodoPadre?.Actualizar()
        SelectedReportViewModel?.RaisePropertyChangedHierarchically()
    End Sub
    ''' <summary>
    ''' Saves the layouts of the disposition currently shown, and does nothing when none is loaded.
    ''' </summary>
    Public Sub SaveLayout()
        ReportDisposition?.SaveLayouts
    End Sub
    ''' <summary>
    ''' Clearing the selection also empties the presenter, because LoadReportDisposition receives
    ''' Nothing.
    ''' </summary>
    Private Sub GoToDashboardHome()
        SaveLayout()
        SelectedReportViewModel = Nothing
    End Sub

    ''' <summary>
    ''' Catalog objects go into the selected panel's query only when a panel is selected and the
    ''' report is editable; otherwise they are ignored.
    ''' </summary>
    Public Sub RecibirObjeto(o As ICommonBusinessItem) Implements Wpf.Reports.IExpressionReceiver.RecibirObjeto
        If SelectedReportViewModel?.SelectedPanelView IsNot Nothing AndAlso Not SelectedReportViewModel.IsReadOnly Then SelectedReportViewModel?.SelectedPanelView.PasarAConsulta(o)
    End Sub

    ''' <summary>
    ''' Same rule as RecibirObjeto: expressions are only passed to an editable report's selected
    ''' panel.
    ''' </summary>
    Public Sub RecibirExpresion(exp As IExpression) Implements Wpf.Reports.IExpressionReceiver.RecibirExpresion
        If SelectedReportViewModel?.SelectedPanelView IsNot Nothing AndAlso Not SelectedReportViewModel.IsReadOnly Then SelectedReportViewModel?.SelectedPanelView.PasarExpresionAConsulta(exp)
    End Sub

    Public Function TreeViewCatalog() As TreeView Implements Wpf.Reports.IControlWithCatalogView.TreeViewCatalog
        Return _CatalogViewer?.TreeViewCatalog
    End Function

    ''' <summary>
    ''' Locating a business item expands the catalog and switches the navigator to it, so the
    ''' catalog tree is on screen.
    ''' </summary>
    Public Sub OnLocalizeBussinesItem() Implements Wpf.Reports.IControlWithCatalogView.OnLocalizeBussinesItem
        IsCatalogExpanded = True
        SelectedNavigatorView = DashboardNavigatorViews.Catalog
    End Sub
End Class
