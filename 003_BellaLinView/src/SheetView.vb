' Tab view for one dashboard sheet that builds its docked panel views lazily from the sheet's
' stored layout and keeps that layout in sync after docking moves. Construction binds a two-way
' view model and loads content only when the sheet is visible; later calls to
' CargarContenidoSiDebe load it at most once. Panel-wide notifications and selection clearing fan
' out to each PanelView's PanelViewModel. Dispose unhooks the sheet and static catalog handlers
' and releases panel resources.
Imports ObviDex
Imports ValmeZo
Imports Sydadex.Sql
Imports DorsaVel
Imports DorsaVel.Controls
Imports DevExpress.Xpf.Docking
Imports DevExpress.Xpf.Docking.Base

Public Class SheetView
  Inherits SydadexTabItem

  Friend Shared ReadOnly NewSheetLogName As String = $"New {GetType(SheetView).Name}"
  Friend Shared ReadOnly LoadSheetContentLogName As String = $"Load {GetType(SheetView).Name} content"

  <ModelProperty>
  Property Nombre As String

  <ModelProperty>
  Property EsVisible As Boolean

  <ModelProperty>
  Property PropagationMode As PropagationMode
  Public ReadOnly Property Sheet As Sheet

  Public Sub New(sheetModel As Sheet)
    MyBase.New()
    Me.Sheet = sheetModel
    ' Component initialisation and any first content load are timed together under
    ' NewSheetLogName.
    LogTime.Log(NewSheetLogName,
                Sub()
                  InitializeComponent()
                  DataContext = New TwoWayViewModelClon(Of Sheet)(sheetModel, Me)
                  If Me.Sheet.EsVisible Then
                    CargarContenidoSiDebe()
                  End If
                End Sub)
    AddHandler Sheet.IsVisibleChanged, AddressOf OnIsVisibleChanged
    ' The handler is on a static event, so Dispose must remove it or this view stays referenced.
    AddHandler ExtensionesDeCatalogos.CatalogSelectedLanguageChanged, AddressOf OnCatalogLanguageChanged
  End Sub

  Public ReadOnly Property IsContentLoaded As Boolean

  Public Sub CargarContenidoSiDebe()
    If IsContentLoaded Then Return
    LogTime.Log(LoadSheetContentLogName,
                Sub()
                  DockLayout.LoadLayout(Sheet.Layout, Function(panel As ICommonPanel) New PanelView(DirectCast(panel, DataPanel)))
                  ' The flag is set only after LoadLayout returns, so a load that throws can be
                  ' tried again.
                  _IsContentLoaded = True
                End Sub)
  End Sub

  Public ReadOnly Property PanelViewSeleccionado As PanelView
    Get
      ' Returns Nothing when there is no active item; an active item that is not a PanelView makes
      ' the cast throw.
      Return DirectCast(DockLayout.ActiveDockItem, PanelView)
    End Get
  End Property

  Public ReadOnly Property ClearSelectionCommand As New Comando(AddressOf ClearSelection, Function() Sheet.Paneles.Any(Function(p) p.TieneSeleccion))

  Public Property CopiarPanelCommand As New Comando(AddressOf CopiarPanel, Function() Not Sheet.Dashboard.IsReadOnly)

  Public Sub CopiarPanel(panelViewModel As PanelViewModel)
    Dim dataPanel = panelViewModel.DuplicarPanel
    Me.NuevoPanel(dataPanel)
  End Sub

  Public Sub MinimizarPaneles()
    If DockLayout.FloatGroups.Count = 1 Then
      ' Single throws unless the one floating group holds exactly one item.
      DirectCast(DockLayout.FloatGroups.Single.Items.Single, PanelView).MaximizeMinimize()
    End If
  End Sub

  Public Sub RenombrarPanel(sender As Object, e As DevExpress.Xpf.Bars.ItemClickEventArgs)
    Dim panelViewModel As PanelViewModel = DirectCast(e.Link.DataContext, PanelViewModel)
    DockLayout.Rename(panelViewModel.Vista)
  End Sub

  Public Sub NuevoPanel()
    Dim p = Sheet.NuevoPanel()
    NuevoPanel(p)
  End Sub

  Public Sub NuevoPanel(p As DataPanel)
    Dim panel As New PanelView(p)
    Me.tabControl.Add(panel)
    Me.DockLayout.ActiveDockItem = panel
  End Sub

  Friend Function PanelViews() As IEnumerable(Of PanelView)
    Return DockLayout.LayoutRoot.VisualTreeDescendants(Of PanelView)
  End Function
  Public Sub NotifyReportUpdateRequested()
    For Each panelView In PanelViews()
      DirectCast(panelView.DataContext, PanelViewModel).NotifyReportUpdateRequested()
    Next
  End Sub
  Public Sub NotifyPropertiesLinkedToReportMayHaveChanged()
    For Each panelView In PanelViews()
      DirectCast(panelView.DataContext, PanelViewModel).NotifyPropertiesLinkedToReportMayHaveChanged()
    Next
  End Sub

  Public Sub OnReorder(sender As Object, e As DockOperationCompletedEventArgs) Handles DockLayout.DockOperationCompleted
    ' Both dock handlers use the same test, so each panel saved before a reorder or dock is
    ' restored afterwards; the sheet layout is then stored and the panels are updated from it.
    If e.DockOperation = DockOperation.Reorder Or (e.DockOperation = DockOperation.Dock AndAlso TypeOf e.Item Is PanelView) Then
      e.Item.Cast(Of PanelView).RestoreLayout()
      GuardarLayout()
      Sheet.UpdatePanelsFromLayout()
    End If
  End Sub

  Public Sub OnBeforeReorder(sender As Object, e As DockOperationStartingEventArgs) Handles DockLayout.DockOperationStarting
    If e.DockOperation = DockOperation.Reorder Or (e.DockOperation = DockOperation.Dock AndAlso TypeOf e.Item Is PanelView) Then
      e.Item.Cast(Of PanelView).SaveLayout()
    End If
  End Sub

  Private Sub OnIsVisibleChanged()
    If Sheet.EsVisible AndAlso Not Me.IsSelected Then
      Me.IsSelected = True
    End If
  End Sub

  Public Sub ClearSelection()
    Sheet.ClearSelection()
    For Each panelView In PanelViews()
      DirectCast(panelView.DataContext, PanelViewModel).OnSheetClearedSelection()
    Next
    ' Refreshes the command's enabled state, which depends on whether any panel still has a
    ' selection.
    ClearSelectionCommand.RaiseCanExecuteChanged()
  End Sub

  Public Sub GuardarLayout()
    ' Skipped until content has been loaded from Sheet.Layout, so the stored layout is only
    ' rewritten from a loaded view.
    If Not Me.IsContentLoaded Then Return
    Me.Sheet.Layout.Load(Me.tabControl)
    For Each panel In Me.tabControl.Terminals()
      If TypeOf panel Is PanelView Then
        DirectCast(panel, PanelView).SaveLayout()
      End If
    Next
  End Sub

  Private Sub OnCatalogLanguageChanged(cat As ICommonCatalog, newSelectedLanguage As Languages)
    ' Acts only while content is not loaded: for the sheet's own catalog, every query column of
    ' each panel forgets its automatic name.
    If Me.IsContentLoaded Then
      Return
    End If
    If cat Is Me.Sheet.Dashboard?.Catalogo Then
      For Each dp In Me.Sheet.Paneles
        If dp.Query IsNot Nothing Then
          For Each col As QueryColumn In dp.Query.Columns
            col.ForgetNombreAutomatico()
          Next
        End If
      Next
    End If
  End Sub

  Friend Sub Dispose()
    RemoveHandler Sheet.IsVisibleChanged, AddressOf OnIsVisibleChanged
    RemoveHandler ExtensionesDeCatalogos.CatalogSelectedLanguageChanged, AddressOf OnCatalogLanguageChanged
    For Each p In PanelViews()
      p.ClearResources()
    Next
  End Sub
End Class
