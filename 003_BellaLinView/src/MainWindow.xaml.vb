Imports BellaLin.Models
Imports ValmeZo
Imports ValmeZo.Language
Imports DralaZa
Imports Sydadex.Sql
Imports Sydadex.Sql.CurrentDomain
Imports DorsaVel
Imports DorsaVel.Converters
Imports DorsaVel.Reports
Imports DevExpress.Xpf.Bars
Imports DevExpress.Xpf.Ribbon
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Data

Partial Public Class MainWindow : Inherits DorsaVel.MainWindowBase : Implements IControlWithCatalogView

    Public Overrides ReadOnly Property IsAnyDocumentOpened As Boolean
        Get
            Return AppViewModel?.Dashboard IsNot Nothing
        End Get
    End Property

    Private t As AmazonKey
    Private ReadOnly AppViewModel As AppViewModel

    ''' <summary>
    ''' Defines a event launched when the current file is closing.
    ''' </summary>
    Event CerrarArchivo As EventHandler
    Friend Function OpenedPath() As ReportDefinition
        Return AppViewModel?.Dashboard?.ReportDefinition
    End Function
#Region "Inicializacion"
    Public Sub New(obj As Object)
        ' Anything other than a Dashboard goes through TryCast, so a non string array arrives as
        ' Nothing.
        If TypeOf obj Is Dashboard Then
            AppViewModel = New AppViewModel(Me, DirectCast(obj, Dashboard))
        Else
            AppViewModel = New AppViewModel(Me, TryCast(obj, String()))
        End If
        ' Set before InitializeComponent so XAML bindings resolve against AppViewModel;
        ' InitializeGalleryPallete later reads this DataContext as its binding source.
        MyBase.DataContext = AppViewModel
        InitializeComponent()

        If Not CurrentDomain.IsTesting Then
            ' The event is subscribed through the Dashboard type, so every open window receives
            ' it.
            AddHandler ObviDex.Dashboard.ImposibleAccederCatalogo, AddressOf OnDashboardCatalogInaccessible
        End If

        PanelNuevo.EstablecerDataContext(AppViewModel)
        PanelAbrir.EstablecerDataContext(AppViewModel)
        ' The export button prints and exports the sheet shown, named after the dashboard.
        btnExportar.SetBinding(BotonExportar.ElementProperty, New Binding(NameOf(WindowContent.ReportDisposition)) With {.Source = WindowContent})
        btnExportar.SetBinding(BotonExportar.DefaultDocumentNameProperty, New Binding("Dashboard.Nombre") With {.Source = WindowContent})

        InitializeGalleryPallete()
        ' The legend and markers check items show and set those options of the selected panel.
        propertyShowLegend.SetBinding(BarCheckItem.IsCheckedProperty, New Binding("SelectedReportViewModel.SelectedPanelViewModel.GraficoMostrarLeyenda") With {.Source = AppViewModel, .Mode = BindingMode.TwoWay})
        ' The report group runs the window content's commands; the panel type group shows and sets the selected panel's type.
        For Each item In {WindowContent.NewReportCommand, WindowContent.ReexecuteQueriesCommand, WindowContent.GoToDashboardHomeCommand}.CreateBarItems()
            grupoInforme.Items.Add(item)
        Next
        tiposPanel.SetBinding(RibbonPageGroupPanelTypeSelector.PanelTypeProperty, New Binding("SelectedReportViewModel.SelectedPanelViewModel.TipoPanel") With {.Source = AppViewModel, .Mode = BindingMode.TwoWay})
        propertyShowMarkers.SetBinding(BarCheckItem.IsCheckedProperty, New Binding("SelectedReportViewModel.SelectedPanelViewModel.GraficoMostrarMarcadores") With {.Source = AppViewModel, .Mode = BindingMode.TwoWay})

    End Sub

    Private Sub OnLoaded() Handles Me.Loaded
        MyBase.Activate()
        SessionInformation.Add(Literals.WpfApplicationLoaded)
    End Sub

    ''' <summary>
    ''' Initializes the gallery pallete
    ''' </summary>
    Private Sub InitializeGalleryPallete()
        Dim popup = DirectCast(btnColorPalette.PopupControl, GalleryDropDownPopupMenu)
        AddHandler popup.Opening, AddressOf OnColorPalletePopupOpening
        ' One item a palette; checking one gives it to the selected panel.
        Dim palettes As New GalleryItemGroup
        For Each palette In ChartFactory.AvaliablePalettes
            palettes.Items.Add(New GalleryItem With {.DataContext = palette, .Caption = palette.PaletteName})
        Next
        popup.Gallery.Groups.Add(palettes)
        ' Only gallery items present at this point get the binding. IsChecked is true when the
        ' selected panel's palette equals the item's DataContext, and TwoWay writes a check back
        ' through the converter.
        For Each item In popup.Gallery.Groups.SelectMany(Function(g) g.Items)
            Dim isCheckedBinding As New Binding With {
                .Path = New PropertyPath(String.Format("{0}.{1}.{2}", "SelectedReportViewModel", "SelectedPanelViewModel", "PredefinedPalette")),
                .Converter = AreEqualConverter.Singleton,
                .ConverterParameter = item.DataContext}
            isCheckedBinding.Mode = BindingMode.TwoWay
            isCheckedBinding.Source = Me.DataContext
            item.SetBinding(GalleryItem.IsCheckedProperty, isCheckedBinding)
        Next
    End Sub

    Private Sub OnColorPalletePopupOpening(sender As Object, e As CancelEventArgs)
        ' Set on every opening so the palette opens to the right of the button.
        CType(sender, GalleryDropDownPopupMenu).Placement = Primitives.PlacementMode.Right
    End Sub

#End Region

#Region "Eventos"


    Private Sub RaiseCerrarArchivo() Handles PanelNuevo.CerrarArchivo, PanelAbrir.CerrarArchivo
        RaiseEvent CerrarArchivo(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' The File (Archivo) menu closes once one of its panels has created or opened a document.
    ''' </summary>
    Private Sub OnCerrarArchivo() Handles Me.CerrarArchivo
        ribbon.CloseApplicationMenu()
    End Sub


#End Region

#Region "Metodos"

    ''' <summary>
    ''' A la espera de que el dashboard se limpie deberíamos poder: guardar el layout de la pestaña seleccionada, sincronizar los spreadsheet...
    ''' </summary>
    Friend Sub ComprobacionesPreviasGuardado()
        WindowContent?.SaveLayout()
    End Sub

    ''' <summary>
    ''' El pánel de pestañas lanza una pregunta cuando intentamos cerrar un objeto sin guardar sus cambios. Sin embargo tenemos cierre en la barra 
    ''' principal (fichero cerrar) en este panel. Hay que sobrecargar el método PermisoParaCerrar. y quitar la petición del tabpanel. Ahora tenemos
    ''' una ventana raiz pero coon distintos objetos asignados de pestañas. Engloba todo el proceso de guardado. Por eso no vale hacerlo sólo en la
    ''' contentWindow  y hay que sobrecargar MainWindow.PermisoparaCerrar
    ''' </summary>
    Friend Function PermisoParaCerrar() As Boolean
        ' The layout is saved first so the close check sees the current state.
        ComprobacionesPreviasGuardado()
        Dim dashboard = AppViewModel?.Dashboard
        ' With no dashboard loaded, closing is always allowed.
        Return dashboard Is Nothing OrElse dashboard.PermisoParaCerrar()
    End Function

    Private Sub OnDashboardCatalogInaccessible(dashboard As Dashboard, eventMessage As String)

        ' Invoke blocks the raiser until the user answers; only the active main window asks, so
        ' one question appears even with several windows open.
        Dispatcher.Invoke(Sub()
                              If Application.Current.MainWindow Is Me Then

                                  If UserInteraction.Question(String.Format(Literals.ParameterAskWantToSelectANewPath, eventMessage)) Then
                                      dashboard.ChangeCatalog()
                                  End If
                              End If
                          End Sub)
    End Sub

    Private Sub Window_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        If Not PermisoParaCerrar() Then
            ' Cancelling keeps the window open when the dashboard refuses to close.
            e.Cancel = True
        End If
    End Sub

    Private Sub Window_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        RemoveHandler ObviDex.Dashboard.ImposibleAccederCatalogo, AddressOf OnDashboardCatalogInaccessible
        RemoveHandler CommonConfiguration.ConfigurationChanged, AddressOf PanelAbrir.OnCommonConfigurationChanged
    End Sub

#Region "IControlWithCatalogView Support"
    Public Function TreeViewCatalog() As TreeView Implements IControlWithCatalogView.TreeViewCatalog
        Return WindowContent.TreeViewCatalog
    End Function

    Public Sub OnLocalizeBussinesItem() Implements IControlWithCatalogView.OnLocalizeBussinesItem
        WindowContent.OnLocalizeBussinesItem()
    End Sub
#End Region


#End Region

#Region "Comandos"

    Public Shared ReadOnly ComandoDeshabilitado As Comando = Comando.ComandoDeshabilitado

#End Region

End Class
