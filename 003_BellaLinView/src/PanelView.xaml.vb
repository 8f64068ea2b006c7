' Hosts one data panel inside a dockable layout panel and shows the view that matches the panel's
' type (grid, pivot, chart, map, tree map, date range, scheduler or gauge) through the read-only
' ActualView property. Views are taken lazily from the control's resources and cached, and most
' are subscribed to refresh once on their first Loaded event; ViewsSubscribedToUpdateOnLoad tracks
' those pending subscriptions. Drops, drag-over highlighting and key presses are routed into the
' panel's query, so columns go to Consulta.Columns and filters to its predicates, after which the
' filter box is shown through the PanelViewModel in DataContext. Maximize floats the panel over
' the whole manager and leaves a placeholder so Minimize can put it back where it was. OnClosed
' calls ClearResources, which unhooks handlers and drops every reference, after which Panel
' returns Nothing.
Imports System.Windows.Annotations
Imports System.Windows.Controls
Imports System.Windows.Media.Animation
Imports BellaLin.Models
Imports DevExpress.Data.TreeList
Imports DevExpress.Utils.Drawing
Imports DevExpress.Xpf.Core
Imports DevExpress.Xpf.Core.Native
Imports DevExpress.Xpf.Docking
Imports DevExpress.Xpf.Docking.VisualElements
Imports DevExpress.Xpf.Grid
Imports DevExpress.Xpf.PivotGrid
Imports DevExpress.Xpf.Printing
Imports DevExpress.Xpf.Scheduler
Imports DevExpress.XtraPrinting.Native
Imports ValmeZo
Imports System.Windows.Input
Imports System.Windows
Imports DorsaVel
Imports DorsaVel.Reports
Imports System.ComponentModel
Imports DevExpress.Xpf.Map
Imports DevExpress.Xpf.TreeMap
Imports System.Windows.Media
Imports Sydadex.Sql
Partial Public Class PanelView
    Implements IDataGridViewContenedor
    ''' <summary>
    ''' Name for the log of time for creating this control (PanelView)
    ''' </summary>
    ''' <remarks></remarks>
    Friend Shared ReadOnly NewPanelLogName As String = String.Format("New {0}", GetType(PanelView).Name)

#Region "Properties"


    ''' <summary>
    ''' The data panel model shown here, set first in the constructor and set to Nothing by
    ''' ClearResources.
    ''' </summary>
    Friend WithEvents _Panel As Models.DataPanel

    Public ReadOnly Property Panel As Models.DataPanel
        Get
            Return _Panel
        End Get
    End Property

    Public Function Columns() As Models.SydadexQueryColumnCollection
        ' The null-conditional call returns Nothing when the panel has no query, but the
        ' constructor creates one, so after construction callers can add columns to the result
        ' directly.
        Return Panel.Consulta?.Columns
    End Function

    Public Function MultiPredicado() As Common.MultiPredicate
        ' Gives the predicate tree of the same query that Columns reads from.
        Return Panel.Consulta?.Predicates
    End Function
#End Region


#Region "Constructores"

    ''' <summary>
    ''' The panel is stored before the timed block so that Panel is already valid inside it.
    ''' InitializeComponent must run first because the resources and contentControl used by the view
    ''' getters come from it. The DataContext is set before a view is chosen because later handlers
    ''' cast it to PanelViewModel.
    ''' </summary>
    Public Sub New(ByVal panel As Models.DataPanel)
        Me._Panel = panel
        LogTime.Log(NewPanelLogName, Sub()
                                         InitializeComponent()

                                         If Me.Panel.Consulta Is Nothing Then
                                             ' An empty query over the dashboard's catalog is
                                             ' created when the panel has none, so Columns and
                                             ' MultiPredicado have something to work on.
                                             Me.Panel.Consulta = New SydadexQuery(panel.Dashboard.Catalogo)
                                         End If

                                         Me.DataContext = New PanelViewModel(panel, Me)

                                         ' Picks and displays the view for the stored panel type;
                                         ' this can throw NotImplementedException for a type with
                                         ' no view.
                                         EstablecerTipoPanel(Me.Panel.TipoPanel)

                                         ' Execution starts only when the panel asks for it; a
                                         ' view that loads later refreshes in
                                         ' ActualizarVistaActualOnLoaded if the panel is then
                                         ' Ejecutando or in Error.
                                         If Me.Panel.TieneQueEjecutarse Then Me.Panel.ExcuteAsync()

                                         If CurrentDomain.IsTesting Then Me.ForceEvaluateBindings()
                                     End Sub)


    End Sub


#End Region


#Region "Métodos Públicos"
    ''' <summary>
    ''' Ignored entirely when the panel forbids query changes, and folders are always skipped. A
    ''' non-folder filter item is turned into a predicate and joins the filter list; any other
    ''' non-folder item becomes one new column.
    ''' </summary>
    Public Sub PasarAConsulta(ByVal o As Common.ICommonBusinessItem)
        If Not Panel.AllowChangesOnQuery Then Return
        'Se añade columna a la consulta
        If Not o.EsCarpeta Then
            If o.EsFiltro Then
                PasarFiltroAConsulta(ValmeZo.Predicate.CreatePredicate(o))
            Else
                Columns.AddColumna(o)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Unlike PasarAConsulta, this adds the expression as a column without checking
    ''' AllowChangesOnQuery.
    ''' </summary>
    Public Sub PasarExpresionAConsulta(ByVal exp As IExpression)
        Columns.AddColumna(exp)
    End Sub

    ''' <summary>
    ''' One dropped filtered object yields two changes: its underlying object as a column and a
    ''' predicate built from the whole ObjetoFiltrado.
    ''' </summary>
    Public Sub PasarColumnaYFiltroAConsulta(ByVal objf As Common.ObjetoFiltrado)
        Columns.AddColumna(objf.Objeto)
        PasarFiltroAConsulta(Common.Predicate.CreatePredicate(objf))
    End Sub

    ''' <summary>
    ''' After the predicate joins the query's predicate list, the filter box is opened so the new
    ''' filter is visible.
    ''' </summary>
    Public Sub PasarFiltroAConsulta(ByVal p As ValmeZo.PredicateBase)
        p.Delete()
        MultiPredicado.Predicados.AddPredicate(p)
        MostrarCajaPredicados()
    End Sub
    ''' <summary>
    ''' Only the grid and the pivot views persist a layout, and only if they have already been
    ''' created; the other views have nothing to save.
    ''' </summary>
    Public Sub SaveLayout()
        If _DataGridView IsNot Nothing Then _DataGridView.SaveLayout(Panel)
        If _PivotGridView IsNot Nothing Then _PivotGridView.SaveLayout(Panel)
    End Sub
    Public Sub RestoreLayout()
        ' The grid and pivot getters also restore the layout when they first create their view, so
        ' this only matters for views that already exist.
        If _DataGridView IsNot Nothing Then _DataGridView.RestoreLayout(Panel)
        If _PivotGridView IsNot Nothing Then _PivotGridView.RestoreLayout(Panel)
    End Sub

#End Region


#Region "Métodos de Relación con Vistas"
    Friend Sub LimpiarSeleccion()
        ' Views that do not implement IControlConSeleccion are left untouched.
        Dim c = TryCast(ActualView, IControlConSeleccion)
        c?.ClearSelection()
    End Sub

    Friend Sub Cerrar()
        ' Nothing happens unless the user confirms the deletion.
        If UserInteraction.Question(Common.Language.Literals.AskEnsureWantDeleteThisPanel) Then

            ' The reference checks come before Eliminar, so the panel model is not deleted when
            ' the dock item could not be closed afterwards.
            If Panel Is Nothing Then Throw New SydadexException(Common.Language.Literals.TheReferenceToThePanelHasBeenLost)
            If Me.Manager Is Nothing Then Throw New SydadexException(Common.Language.Literals.TheReferenceToThePanelManagerHasBeenLost)
            If Me.Manager.DockController Is Nothing Then Throw New SydadexException(Common.Language.Literals.TheReferenceToThePanelControllerHasBeenLost)

            ' The model is deleted before the dock controller closes this layout item.
            Panel.Eliminar()
            Me.Manager.DockController.Close(Me)
        End If
    End Sub
#End Region

#Region "Dependency properties: ActualView, PanelReport y PanelEditor"

#Region "Dependency property: ActualView"
    ''' <summary>
    ''' Registered as read-only so only this class can change it through the key; it stays Nothing
    ''' until EstablecerTipoPanel assigns a view.
    ''' </summary>
    Private Shared ReadOnly ActualViewPropertyKey As DependencyPropertyKey = DependencyProperty.RegisterReadOnly("ActualView", GetType(System.Windows.FrameworkElement),
                                        GetType(PanelView), New FrameworkPropertyMetadata(Nothing))

    Private Shared ReadOnly ActualViewProperty As DependencyProperty = ActualViewPropertyKey.DependencyProperty

    Public Property ActualView() As System.Windows.FrameworkElement
        Get
            Return CType(GetValue(ActualViewProperty), System.Windows.FrameworkElement)
        End Get
        Private Set(value As System.Windows.FrameworkElement)
            ' The content control and the dependency property are updated together, so the
            ' displayed element is always the one ActualView reports.
            contentControl.Content = value
            SetValue(ActualViewPropertyKey, value)
        End Set
    End Property
#End Region

#Region "Dependency property: PanelType"
    ''' <summary>
    ''' Records the last type passed to EstablecerTipoPanel, even when that type kept the same view.
    ''' </summary>
    Private PanelType As Models.PanelType
#End Region

#End Region

#Region "Implementación IDataGridViewContenedor"
    ''' <summary>
    ''' WithEvents lets the Handles clauses of SelectionChanged and OnDataGridFilterChanged attach
    ''' as soon as the field is assigned.
    ''' </summary>
    WithEvents _DataGridView As DataGridView
    Public ReadOnly Property DataGridView As DataGridView
        Get
            ' On first access the grid is fetched from the resources, linked to the panel, given
            ' its saved layout and subscribed to refresh on load; later accesses return the cached
            ' instance.
            If _DataGridView Is Nothing Then
                _DataGridView = CType(Me.Resources("DataGridView"), DataGridView)
                _DataGridView.Panel = Panel
                _DataGridView.RestoreLayout(Panel)
                SuscribirActualizarOnLoad(_DataGridView)
            End If
            Return _DataGridView
        End Get
    End Property
    Private _PivotGridView As PivotGridView
    Public ReadOnly Property PivotGridView As PivotGridView
        Get
            ' Set up like the grid, except that no panel is assigned to the pivot view.
            If _PivotGridView Is Nothing Then
                _PivotGridView = CType(Me.Resources("PivotGridView"), PivotGridView)
                _PivotGridView.RestoreLayout(Panel)
                SuscribirActualizarOnLoad(_PivotGridView)
            End If
            Return _PivotGridView
        End Get
    End Property
    Private _GaugeView As GaugeView
    Public ReadOnly Property GaugeView As GaugeView
        Get
            If _GaugeView Is Nothing Then
                ' The gauge has no saved layout, so it is only subscribed to refresh on load.
                _GaugeView = CType(Me.Resources("GaugeView"), GaugeView)
                SuscribirActualizarOnLoad(_GaugeView)
            End If
            Return _GaugeView
        End Get
    End Property

    WithEvents _ChartView As ChartView
    Public ReadOnly Property ChartView As ChartView
        Get
            ' The chart and the map are not subscribed here; if they implement IPanelContentView,
            ' EstablecerTipoPanel and ActualizarVistaActual can still subscribe them when they
            ' become the current view.
            If _ChartView Is Nothing Then
                _ChartView = CType(Me.Resources("ChartView"), ChartView)
            End If
            Return _ChartView
        End Get
    End Property


    WithEvents _MapView As MapView
    Public ReadOnly Property MapView As MapView
        Get
            If _MapView Is Nothing Then
                _MapView = CType(Me.Resources("MapView"), MapView)
            End If
            Return _MapView
        End Get
    End Property
    WithEvents _DateRangeView As DateRangeView
    Public ReadOnly Property DateRangeView As DateRangeView
        Get
            If _DateRangeView Is Nothing Then
                _DateRangeView = CType(Me.Resources("DateRangeView"), DateRangeView)
                SuscribirActualizarOnLoad(_DateRangeView)
            End If
            Return _DateRangeView
        End Get
    End Property

    WithEvents _TreeMap As TreeMapView
    Public ReadOnly Property TreeMap As TreeMapView
        Get
            ' The tree map, date range and scheduler views are set up the same way: fetched once
            ' from the resources and subscribed to refresh on their first load.
            If _TreeMap Is Nothing Then
                _TreeMap = CType(Me.Resources("TreeMapView"), TreeMapView)
                SuscribirActualizarOnLoad(_TreeMap)
            End If
            Return _TreeMap
        End Get
    End Property


    WithEvents _SchedulerView As SchedulerView
    Public ReadOnly Property SchedulerView As SchedulerView
        Get
            If _SchedulerView Is Nothing Then
                _SchedulerView = CType(Me.Resources("SchedulerView"), SchedulerView)
                SuscribirActualizarOnLoad(_SchedulerView)
            End If
            Return _SchedulerView
        End Get
    End Property

    ''' <summary>
    ''' The view is only swapped, and possibly refreshed, when the new type maps to a different
    ''' element. For example, changing between two chart types returns ChartView both times, so
    ''' ActualView stays the same and nothing is refreshed. A view whose UpdateOnActivateView is
    ''' true is refreshed at once if loaded, or else when it loads.
    ''' </summary>
    Friend Sub EstablecerTipoPanel(ByVal tipoPanel As Models.PanelType)
        Dim newView = GetViewForPanelType(tipoPanel)
        If newView IsNot ActualView Then
            ActualView = newView
            Dim newPanelView = TryCast(newView, Wpf.Reports.IPanelContentView)

            If newPanelView IsNot Nothing Then
                If newPanelView.UpdateOnActivateView Then ActualizarVistaActual()

            End If
        End If
        PanelType = tipoPanel
    End Sub
    ''' <summary>
    ''' The tests run in order and the first match wins: charts, then maps (with TreeMap as the only
    ''' map type given its own view), then PivotGrid ahead of the Table supertype test, then
    ''' DateRange, Scheduler and gauges. Any other type throws.
    ''' </summary>
    Private Function GetViewForPanelType(ByVal type As Models.PanelType) As System.Windows.FrameworkElement
        If type.EsGrafico Then
            Return ChartView
        ElseIf type.EsMapa Then
            If type = Models.PanelType.TreeMap Then
                Return TreeMap
            Else
                Return MapView
            End If
        ElseIf type = Models.PanelType.PivotGrid Then
            Return PivotGridView
        ElseIf type.SuperType = PanelSuperType.Table OrElse type = Models.PanelType.DataGrid Then
            Return DataGridView
        ElseIf type = Models.PanelType.DateRange Then
            Return DateRangeView
        ElseIf type = Models.PanelType.Scheduler Then
            Return SchedulerView
        ElseIf type.EsVelocimetro Then
            Return GaugeView

        Else
            Throw New NotImplementedException(Common.Language.Literals.NotImplementedPanelType)
        End If
    End Function

#End Region

    ''' <summary>
    ''' The placeholder panel, the original parent group and the index are saved by Maximize so that
    ''' Minimize can restore the docked position; -1 marks that no position is saved.
    ''' </summary>
    Private emptyPanel As DevExpress.Xpf.Docking.LayoutPanel
    Private lastParentGroup As DevExpress.Xpf.Docking.LayoutGroup
    Private lastIndexWithinParent As Integer

    Private Function CalcMaximizedBounds() As Rect
        ' The rectangle starts at 0,0 and has the manager's current size; for example, a 1200 by
        ' 800 manager gives the rectangle (0, 0, 1200, 800).
        Dim bounds = New Rect(New System.Windows.Size(Manager.ActualWidth, Manager.ActualHeight))
        bounds.Inflate(New System.Windows.Size(0, 0))
        Return bounds
    End Function

    ''' <summary>
    ''' While the panel is maximized, this keeps the floating group as large as the manager whenever
    ''' the manager is resized.
    ''' </summary>
    Private Sub ActualizarFloatingSize(sender As Object, e As System.Windows.SizeChangedEventArgs)
        CType(MyBase.Parent, BaseLayoutItem).FloatSize = Manager.RenderSize
    End Sub

    Friend Sub MaximizeMinimize()
        ' AllowFloat is true only between Maximize and Minimize, so being floating here means
        ' being maximized.
        If IsFloating Then
            Minimize()
        Else
            Maximize()
        End If
    End Sub

    ''' <summary>
    ''' Needs the state saved by Maximize. The resize handler is removed first, and the panel is put
    ''' back at its old index before the placeholder is removed, so the group is never left without
    ''' this item's slot. The restrictions set by Maximize are then lifted.
    ''' </summary>
    Private Sub Minimize()
        RemoveHandler Manager.SizeChanged, AddressOf ActualizarFloatingSize
        Manager.DockController.Insert(lastParentGroup, Me, lastIndexWithinParent)
        lastParentGroup.Remove(emptyPanel)
        CType(Manager.DockController, IActiveItemOwner).Activate(Me)
        emptyPanel = Nothing
        lastIndexWithinParent = -1

        Me.AllowFloat = False
        Me.AllowDrag = True
        Me.AllowSizing = True
        Me.AllowClose = True
    End Sub

    Private Sub Maximize()
        ' While maximized, the panel cannot be dragged, resized or closed, so toggling back
        ' through Minimize is the only way out.
        MyBase.AllowFloat = True
        MyBase.AllowDrag = False
        MyBase.AllowSizing = False
        MyBase.AllowClose = False


        lastParentGroup = Me.Parent
        lastIndexWithinParent = lastParentGroup.Items.IndexOf(Me)
        emptyPanel = New DevExpress.Xpf.Docking.LayoutPanel

        ' The placeholder is appended at the end of the group (at index Count), so the index saved
        ' for the panel still points to its slot when Minimize inserts it again.
        Me.Manager.DockController.Insert(lastParentGroup, emptyPanel, lastParentGroup.Items.Count)

        Dim floatGroup As FloatGroup = Me.Manager.DockController.Float(Me)

        Dim bounds As Rect = CalcMaximizedBounds()
        ' The floating group is placed at the manager's origin and sized to cover it, and it is
        ' destroyed together with its children when they close.
        CType(floatGroup, LayoutGroup).DestroyOnClosingChildren = True
        CType(floatGroup, FrameworkElement).DataContext = Me
        floatGroup.FloatLocation = New Point(bounds.X, bounds.Y)
        CType(floatGroup, BaseLayoutItem).FloatSize = New System.Windows.Size(bounds.Width, bounds.Height)

        AddHandler Manager.SizeChanged, AddressOf ActualizarFloatingSize
    End Sub

#Region "Métodos Llamados desde Tira de Documentos XtraTabPages"
    ''' <summary>
    ''' Llama al método actualizar de la pestaña activa, sólo en el caso de que esto sea apreciable,
    ''' o uno haya sido cargada y por tanto no pudiera ser actualizada
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub ActualizarVistaActual()
        ' Only views implementing IPanelContentView can refresh. A loaded view refreshes at once;
        ' an unloaded one is subscribed to its Loaded event, and the Contains check stops a second
        ' handler from being added for the same view.
        Dim vistaNecesitaActualizarOnLoad = TypeOf ActualView Is Wpf.Reports.IPanelContentView

        If vistaNecesitaActualizarOnLoad Then
            If ActualView.IsLoaded Then
                CType(ActualView, Wpf.Reports.IPanelContentView).Actualizar()
            ElseIf Not ViewsSubscribedToUpdateOnLoad.Contains(ActualView) Then
                SuscribirActualizarOnLoad(CType(ActualView, Wpf.Reports.IPanelContentView))
            End If
        End If
    End Sub

    Private Sub DisposeViewsSuscribedToUpdateOnLoad()
        ' A copy of the list is iterated because DescribirActualizarOnLoad removes entries from
        ' the list during the loop.
        For Each vista In ViewsSubscribedToUpdateOnLoad.ToList
            DescribirActualizarOnLoad(vista)
        Next
        ViewsSubscribedToUpdateOnLoad = Nothing
    End Sub
    ''' <summary>
    ''' Each entry matches exactly one Loaded handler added by SuscribirActualizarOnLoad and not yet
    ''' removed.
    ''' </summary>
    Private ViewsSubscribedToUpdateOnLoad As New List(Of FrameworkElement)
    Private Sub SuscribirActualizarOnLoad(ByVal vista As Wpf.Reports.IPanelContentView)
        AddHandler CType(vista, FrameworkElement).Loaded, AddressOf ActualizarVistaActualOnLoaded
        ViewsSubscribedToUpdateOnLoad.Add(CType(vista, FrameworkElement))
    End Sub
    Private Sub DescribirActualizarOnLoad(ByVal vista As FrameworkElement)
        RemoveHandler vista.Loaded, AddressOf ActualizarVistaActualOnLoaded
        ViewsSubscribedToUpdateOnLoad.Remove(vista)
    End Sub
    Private Sub ActualizarVistaActualOnLoaded(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim vista = CType(sender, FrameworkElement)
        ' The handler removes itself first, so a view refreshes at most once per subscription,
        ' however often it is loaded again.
        DescribirActualizarOnLoad(vista)
        ' Only a panel that is executing or in error pushes a refresh here; any other state leaves
        ' the view as it is.
        Select Case Panel.Estado
            Case PanelState.Ejecutando, PanelState.Error
                CType(vista, Wpf.Reports.IPanelContentView).Actualizar()
        End Select
    End Sub
#End Region
    Public Sub AbrirMenuConsulta()
        Manager.ShowContextMenu(Me)
    End Sub


    ''' <summary>
    ''' One handler covers the selection events of every view; the chart reports selection through a
    ''' left mouse button release. Senders that are not IControlConSeleccion are ignored, and the
    ''' TryCast keeps this harmless once DataContext has been cleared.
    ''' </summary>
    Private Sub SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _DataGridView.SelectionChanged, _ChartView.MouseLeftButtonUp, _MapView.SelectionChanged, _DateRangeView.SelectedRangeChanged, _TreeMap.SelectionChanged, _SchedulerView.SelectionChanged
        Dim c = TryCast(sender, IControlConSeleccion)
        If c IsNot Nothing Then
            Dim vm = TryCast(DataContext, PanelViewModel)
            vm?.SetSelection(c.FilasSeleccionadas)
        End If

    End Sub
    ''' <summary>
    ''' Filtering the grid can change how many cells are selected, so the count is raised again in
    ''' the view model.
    ''' </summary>
    Private Sub OnDataGridFilterChanged(sender As Object, e As RoutedEventArgs) Handles _DataGridView.FilterChanged
        CType(DataContext, PanelViewModel).RaisePropertyChanged(NameOf(PanelViewModel.NumCeldasSeleccionadas))
    End Sub
    Friend Sub EstablecerSeleccionEnVistaActual()
        If Panel.TieneSeleccion AndAlso TypeOf ActualView Is IControlConSeleccion Then
            ' The panel's stored row selection is copied into a new list before it is handed to
            ' the current view.
            CType(ActualView, IControlConSeleccion).SetSeleccion(Panel.RowViewsSeleccionadas.ToList)
        End If
    End Sub

    Private Sub MostrarCajaPredicados()
        CType(DataContext, PanelViewModel).MostrarFiltros = True
    End Sub

#Region "Métodos auxiliares para Drag & Drop"
    ''' <summary>
    ''' Loaded event handler to add drag and drop handlers to the header 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Editor_Loaded(sender As Object, e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        ' Drag-and-drop on the header works only when the template has a PART_Header element; the
        ' handlers go on its first visual child. Editor_Unloaded removes the same handlers, so
        ' loading the panel again does not attach them twice.
        Dim headerElement As FrameworkElement = LayoutHelper.FindElementByName(Me, "PART_Header")

        If headerElement IsNot Nothing Then
            Dim headerContent As FrameworkElement = CType(headerElement.VisualChildren(False).First, FrameworkElement)
            AddHandler headerContent.PreviewMouseDown, AddressOf EditorHeader_OnPreviewMouseDown
            AddHandler headerContent.PreviewDrop, AddressOf EditorHeader_Drop
            AddHandler headerContent.PreviewDragOver, AddressOf EditorHeader_DragOver
        End If
    End Sub


    Private Sub Editor_Unloaded(sender As Object, e As System.Windows.RoutedEventArgs) Handles Me.Unloaded
        Dim headerElement As FrameworkElement = LayoutHelper.FindElementByName(Me, "PART_Header")

        If headerElement IsNot Nothing Then
            Dim headerContent As FrameworkElement = CType(headerElement.VisualChildren(False).First, FrameworkElement)
            RemoveHandler headerContent.PreviewMouseDown, AddressOf EditorHeader_OnPreviewMouseDown
            RemoveHandler headerContent.PreviewDrop, AddressOf EditorHeader_Drop
            RemoveHandler headerContent.PreviewDragOver, AddressOf EditorHeader_DragOver
        End If
    End Sub

    Private Sub EditorHeader_OnPreviewMouseDown(ByVal sender As Object, ByVal e As System.Windows.Input.MouseEventArgs)
        ' Clicking the header moves keyboard focus to this panel, which the F5 and Ctrl+C handlers
        ' rely on.
        Focus()
    End Sub

    ''' <summary>
    ''' Handle the drop event to perform the query modifications
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub EditorHeader_Drop(ByVal sender As Object, ByVal e As System.Windows.DragEventArgs)
        ' Every item dropped on the header goes through MultiPredicado.DropItem, so header drops
        ' change the filters, while drops on the panel body can also add columns. Marking the
        ' preview event handled keeps Editor_Drop from processing the same drop again. A single
        ' drop with no dragging object is left unhandled.
        If Panel.AllowChangesOnQuery Then
            Dim objetoDrop = DragDropHelper.DraggingObject

            If DorsaVel.ExtensionesDeDragEventArgs.IsMultiDrag(e) Then
                For Each o In e.MultiDragValues(Of ValmeZo.ICommonBusinessItem)
                    If Not o.EsCarpeta Then HandleDropOnHeader(o)
                Next
                e.Handled = True
            ElseIf objetoDrop IsNot Nothing Then
                HandleDropOnHeader(objetoDrop)
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub HandleDropOnHeader(ByVal item As Object)

        ' The filter box is shown after each item, so it is visible after a multi-item drop as
        ' well.
        MultiPredicado.DropItem(item, Nothing, Nothing)
        MostrarCajaPredicados()

    End Sub

    Private Sub EditorConsulta_PreviewDrop() Handles Me.PreviewDrop
        ' Any drop on the panel first makes it the active dock item.
        IsActive = True
    End Sub


    ''' <summary>
    ''' Body drops never set Handled. Folders are skipped in multi-drops, and a single drop passes
    ''' the object through even when it is Nothing, which HandleDropOnEditor then ignores.
    ''' </summary>
    Private Sub Editor_Drop(ByVal sender As Object, ByVal e As System.Windows.DragEventArgs) Handles Me.Drop
        If Panel.AllowChangesOnQuery Then

            Dim objetoDrop As Object = DragDropHelper.DraggingObject


            If e.IsMultiDrag Then
                For Each o In e.MultiDragValues(Of ValmeZo.ICommonBusinessItem)
                    If Not o.EsCarpeta Then HandleDropOnEditor(o)

                Next

            Else
                HandleDropOnEditor(objetoDrop)
            End If
        End If
    End Sub

    Private Sub HandleDropOnEditor(ByVal item As Object)
        ' The checks run in order: a business item becomes a column or a filter, a filtered object
        ' becomes both, and a bare predicate becomes a filter; anything else, including Nothing,
        ' is ignored.
        If TypeOf item Is Common.ICommonBusinessItem Then
            PasarAConsulta(CType(item, Common.ICommonBusinessItem))
        ElseIf TypeOf item Is Common.ObjetoFiltrado Then
            PasarColumnaYFiltroAConsulta(CType(item, Common.ObjetoFiltrado))
        ElseIf TypeOf item Is Common.PredicateBase Then
            PasarFiltroAConsulta(CType(item, Common.PredicateBase))
        End If
    End Sub

    Private Sub EditorHeader_DragOver(ByVal sender As Object, ByVal e As System.Windows.DragEventArgs)
        If Panel.AllowChangesOnQuery Then

            Dim objetoDrop As Object = DragDropHelper.DraggingObject

            ' Only a business item that is a folder, and not also a filtered object or a
            ' predicate, is refused with no drop effect; anything else highlights the filter
            ' target.
            If Not (TypeOf objetoDrop Is Common.ObjetoFiltrado OrElse TypeOf objetoDrop Is Common.PredicateBase) AndAlso TypeOf objetoDrop Is Common.ICommonBusinessItem AndAlso CType(objetoDrop, Common.ICommonBusinessItem).EsCarpeta Then
                'Cannot drop folders on query viewer
                e.Effects = DragDropEffects.None
                e.Handled = True
            Else
                AdornarDestinoFiltro()
                e.Handled = True
            End If
        End If

    End Sub

    Public Sub Grid_PreviewDragOverUnHandled(sender As Object, e As DragEventArgs) Implements IDataGridViewContenedor.Grid_PreviewDragOverUnHandled
        ' Lets the grid hand its unhandled preview drag-over events to the same highlighting logic
        ' as the panel body.
        Editor_DragOver(sender, e)
    End Sub

    Friend Sub Editor_DragOver(ByVal sender As Object, ByVal e As System.Windows.DragEventArgs) Handles Me.DragOver
        ' Highlighting happens only when nothing is highlighted yet, and only for filter-like
        ' objects: filtered objects, filter items and predicates. Plain column items show no
        ' highlight, and the drop effects are not changed here.
        If Panel.AllowChangesOnQuery AndAlso ElementoAdornadoActual Is Nothing Then

            Dim objetoDrop As Object = DragDropHelper.DraggingObject


            If TypeOf objetoDrop Is Common.ObjetoFiltrado OrElse (TypeOf objetoDrop Is Common.ICommonBusinessItem AndAlso CType(objetoDrop, Common.ICommonBusinessItem).EsFiltro) OrElse TypeOf objetoDrop Is Common.PredicateBase Then
                AdornarDestinoFiltro()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Either PredicatesContainer or the header presenter while a filter target is highlighted,
    ''' otherwise Nothing; Editor_DragOver reads it to avoid highlighting twice.
    ''' </summary>
    Private ElementoAdornadoActual As FrameworkElement
    ''' <summary>
    ''' Runs on both PreviewDrop and PreviewDragLeave, so the highlight clears whether the drag ends
    ''' or leaves. Any element other than PredicatesContainer is cast as the header presenter that
    ''' AdornarDestinoFiltro stored.
    ''' </summary>
    Private Sub DesadornarDestinoFiltro() Handles Me.PreviewDrop, Me.PreviewDragLeave
        If ElementoAdornadoActual IsNot Nothing Then
            If ElementoAdornadoActual Is PredicatesContainer Then
                PredicatesContainer.Background = Brushes.Transparent
            Else
                CType(ElementoAdornadoActual, DockPaneHeaderPresenter).Background = Brushes.Transparent
            End If
            ElementoAdornadoActual = Nothing
        End If
    End Sub
    Private Sub AdornarDestinoFiltro()
        Dim adornedElement As FrameworkElement
        ' The filter box is highlighted when it is visible; otherwise PART_Header is, and it must
        ' be a DockPaneHeaderPresenter for the cast to succeed.
        If PredicatesContainer.IsVisible Then
            adornedElement = PredicatesContainer
            PredicatesContainer.Background = Brushes.LightBlue
        Else
            adornedElement = LayoutHelper.FindElementByName(Me, "PART_Header")
            CType(adornedElement, DockPaneHeaderPresenter).Background = Brushes.LightBlue
        End If

        ElementoAdornadoActual = adornedElement
    End Sub

    Public ReadOnly Property AdornerArea As System.Windows.Media.Visual Implements IDataGridViewContenedor.AdornerArea
        Get
            ' Drag adorners are drawn over this whole panel.
            Return Me
        End Get
    End Property



#End Region

    Public Sub PanelView_OnKeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyUp
        If e.Key = Key.F5 Then
            ' F5 runs the panel's query again when the key is released.
            Me.Panel.ReejecutarConsulta()
        End If
    End Sub

    Public Sub PanelView_OnKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown

        If Device.IsControlKeyDown AndAlso e.Key = Key.C Then
            ' Ctrl+C runs the view model's copy command, and marking the event handled stops it
            ' bubbling further up.
            CType(DataContext, PanelViewModel).CopiarCommand.Execute()
            e.Handled = True
        End If
    End Sub

    Private Sub OnPanelReportMouseMove(sender As System.Object, e As MouseEventArgs)
        ' Holding the left button while moving starts a drag that carries the sender's DataContext
        ' under the ReportViewModel type key, so drop targets look it up by that type.
        If Mouse.PrimaryDevice.LeftButton = MouseButtonState.Pressed Then
            Dim container = CType(sender, Control)
            DragDrop.DoDragDrop(container, New DataObject(GetType(BellaLin.View.ReportViewModel), container.DataContext), DragDropEffects.All)
            e.Handled = True
        End If

    End Sub

    Protected Overrides Sub OnClosed()
        ' The base close logic runs before this panel's references are released.
        MyBase.OnClosed()
        ClearResources()
    End Sub

    Friend Sub ClearResources()
        'Desintegrar la vista aún cuando no se hayan cargado
        DisposeViewsSuscribedToUpdateOnLoad()

        ' Setting a WithEvents field to Nothing also detaches the handlers wired through its
        ' Handles clauses.
        _ChartView = Nothing
        _DataGridView = Nothing
        _DateRangeView = Nothing
        _GaugeView = Nothing
        _MapView = Nothing
        _PivotGridView = Nothing
        _TreeMap = Nothing

        RowStateHelper.ClearPanelResources(Panel)

        ' The view model is cleared while DataContext is still set, and _Panel is cleared last
        ' because RowStateHelper still needs it.
        CType(DataContext, PanelViewModel).ClearResources()
        DataContext = Nothing
        _Panel = Nothing
    End Sub

End Class
