' Builds the drop-down menu for one chart column whose DataContext is a
' SydadexQueryColumnViewModel. When the item loads, CargarComandos fills BarItems from the query
' catalog's business items and the view model's commands. It rebuilds them whenever the query
' raises CatalogoCambiado, and ClearResources detaches those handlers when the view model raises
' Disposed. The nested link control takes over mouse clicks: releasing either button builds the
' popup from BarItems on first use and shows it. It also forwards drag events here, so dropping a
' business item onto the column replaces that column.
Imports BellaLin
Imports BellaLin.Models
Imports ValmeZo
Imports ValmeZo.Language
Imports Sydadex.Sql
Imports DorsaVel
Imports DorsaVel.Reports
Imports DevExpress.Xpf.Bars
Imports System.Windows
Imports System.Windows.Data
Imports System.Windows.Media

''' <summary>
''' Es el SplitButton con las opciones de la columna de gráfico.
''' </summary>
Public Class ColumnaDeGrafico
    Inherits BarSplitButtonItem

    ''' <summary>
    ''' Registered in the shared constructor; backs Panel, the DataPanel that FormatoExecute re-runs
    ''' after the format dialog returns True.
    ''' </summary>
    Public Shared ReadOnly PanelProperty As DependencyProperty
    ''' <summary>
    ''' Menu entries rebuilt by CargarComandos and read by CreatePopUp when the popup is first
    ''' needed after a rebuild.
    ''' </summary>
    Public BarItems As IEnumerable(Of BarItem)
    ''' <summary>
    ''' The format entry is disabled while the column's query is locked (ConsultaBloqueada).
    ''' </summary>
    Private ReadOnly FormatoCommand As New Wpf.Comando(Literals.Format, AddressOf FormatoExecute, AddressOf FormatoCanExecute)
    ''' <summary>
    ''' Flips ChartShowOnSecondaryAxis on each run; added to the menu only for indicator columns.
    ''' </summary>
    Private ReadOnly CambiarEjeYCommand As New Wpf.Comando(Literals.SecondaryYAxis, AddressOf CambiarEjeYExecute)

    Public Sub New()
        InitializeComponent()
    End Sub

    Shared Sub New()
        PanelProperty = DependencyProperty.Register("Panel", GetType(DataPanel), GetType(ColumnaDeGrafico))
        ' Registering the custom link and link-control types makes the bar manager create
        ' ColumnaDeGraficoLinkControl for this item. That control is what routes mouse and drag
        ' events back to this class.
        BarItemLinkCreator.Default.RegisterObject(GetType(ColumnaDeGrafico), GetType(ColumnaDeGraficoLink), Function(x) New ColumnaDeGraficoLink())
        BarItemLinkControlCreator.Default.RegisterObject(GetType(ColumnaDeGraficoLink), GetType(ColumnaDeGraficoLinkControl), Function(x) New ColumnaDeGraficoLinkControl())

    End Sub

    Public Property Panel As DataPanel
        Get
            Return GetValue(PanelProperty)
        End Get
        Set(ByVal value As DataPanel)
            SetValue(PanelProperty, value)
        End Set
    End Property


    ''' <summary>
    ''' Event-handler signature so the parameterless overload can be attached to CatalogoCambiado
    ''' with AddHandler.
    ''' </summary>
    Private Sub CargarComandos(sender As Object, e As EventArgs)
        CargarComandos()
    End Sub

    Private Sub CargarComandos()
        ' Clearing the popup forces CreatePopUp to rebuild it from the new BarItems on the next
        ' click, instead of showing stale entries.
        PopupControl = Nothing
        ' With no view model there are no commands to bind, so the menu is left empty.
        If ColumnaViewModel Is Nothing Then
            BarItems = {}
            Return
        End If
        ' The first entries are one substitution item per ICommonBusinessItem in the query's
        ' catalog, each wired to SustituirCommand.
        Dim commandBarItemBuilder As New Wpf.Reports.BarSubItemIObjetoContainer(String.Empty, ColumnaViewModel.Query.Catalog.Items.OfType(Of ICommonBusinessItem), ColumnaViewModel.SustituirCommand)
        BarItems = commandBarItemBuilder.GetNewItems()
        BarItems = BarItems.Concat({CrearBarItem(ColumnaViewModel.ReplaceByCalculationCommand, True)})

        '2022-12-05: Se agrega la localizar la columna en Catalogo
        Dim BarItemLocalizeOnCatalog = CrearBarItem(ColumnaViewModel.LocalizeBusinessItemOnCatalogCommand)
        ' The localize command receives the nearest Visual ancestor in the logical tree as its
        ' parameter.
        BarItemLocalizeOnCatalog.CommandParameter = Me.LogicalTreeAncestor(Of Visual)
        ' Show and Hide are both added; their IsVisible bindings on Visible are inverses of each
        ' other, so only one appears at a time.
        BarItems = BarItems.Concat(
        {
            Nothing, 'separador
            CrearBarItem(ColumnaViewModel.ActivarColumnaCommand, True),
            CrearBarItem(ColumnaViewModel.DesactivarColumnaCommand, True),
            MostrarBarItem(),
            OcultarBarItem(),
            CrearBarItem(ColumnaViewModel.OrdenarColumnaCommand),
            CrearBarItem(ColumnaViewModel.PropiedadesColumnaCommand),
            CrearBarItem(ColumnaViewModel.PropiedadesFiltroColumnaCommand),
            CrearBarItem(FormatoCommand),
            CrearBarItem(ColumnaViewModel.OpenDocumentationCommand, True),
            BarItemLocalizeOnCatalog
        })

        BarItems = BarItems.Concat({CrearBarItem(ColumnaViewModel.EliminarColumnaCommand, True)})

        ' Indicator columns also get a series-type submenu and the secondary-axis toggle. The
        ' lambda given with the submenu is True only when there is more than one indicator. For
        ' example, with a single indicator it evaluates to False.
        If ColumnaViewModel.EsIndicador Then
            BarItems = BarItems.Concat({Nothing,
                CrearBarItem(
                    New Wpf.Comando(Literals.SerieType, Function() ColumnaViewModel.Columns.Indicadores.Count > 1,
                                    New List(Of Wpf.Comando)(New Wpf.Comando() {
                                        ComandoCambiarTipoSerie(Literals.Bar, PanelType.Bar),
                                        ComandoCambiarTipoSerie(Literals.Area, PanelType.Area),
                                        ComandoCambiarTipoSerie(Literals.SplineArea, PanelType.SplineArea),
                                        ComandoCambiarTipoSerie(Literals.StepArea, PanelType.StepArea),
                                        ComandoCambiarTipoSerie(Literals.Line, PanelType.Line),
                                        ComandoCambiarTipoSerie(Literals.Spline, PanelType.Spline),
                                        ComandoCambiarTipoSerie(Literals.StepLine, PanelType.StepLine)
                                    }))),
                                CrearBarItem(CambiarEjeYCommand)
                })
        End If
    End Sub

    ''' <summary>
    ''' The popup is built on the first click after CargarComandos. Later calls keep the existing PopupControl.
    ''' </summary>
    Private Sub CreatePopUp()
        If PopupControl IsNot Nothing Then Return
        PopupControl = CrearPopUpMenu(BarItems)
    End Sub

    ''' <summary>
    ''' Creates the Hide command
    ''' </summary>
    Public Function OcultarBarItem() As BarItem
        Dim bi = CrearBarItem(New Wpf.Comando(Literals.Hide, AddressOf HideExecute, AddressOf HideCanExecute))
        ' The binding below has no explicit source, so DataContext must be the column view model
        ' for "Visible" to resolve.
        bi.DataContext = ColumnaViewModel
        ' Hide is shown only while the column is visible.
        bi.SetBinding(BarItem.IsVisibleProperty, New Binding("Visible"))
        Return bi
    End Function

    ''' <summary>
    ''' Creates the Show command
    ''' </summary>
    Public Function MostrarBarItem() As BarItem
        Dim bi = CrearBarItem(New Wpf.Comando(Literals.Display, AddressOf DisplayExecute, AddressOf DisplayCanExecute))
        bi.DataContext = ColumnaViewModel
        ' InverseBooleanConverter flips Visible, so Show appears only while the column is hidden,
        ' the opposite of OcultarBarItem.
        bi.SetBinding(BarItem.IsVisibleProperty, New Binding("Visible") With {.Converter = Converters.ConverterHandlerExtension.GetValueConverter(Of Converters.InverseBooleanConverter)()})
        Return bi
    End Function

    ''' <summary>
    ''' Reads DataContext on every call; it is Nothing until a context is set, which CargarComandos
    ''' checks for.
    ''' </summary>
    Public Function ColumnaViewModel() As SydadexQueryColumnViewModel
        Return DataContext
    End Function

    Private Function ComandoCambiarTipoSerie(texto As String, tipo As PanelType)
        ' Each series-type entry carries the Image16 icon of its PanelType. When run, it assigns
        ' that type to ChartSerieType.
        Return New Wpf.Comando(texto, Sub() CambiarTipoSerie(tipo)) With {.Icono = tipo.Image16()}
    End Function

    Private Sub CambiarTipoSerie(tipo As PanelType)
        ColumnaViewModel.ChartSerieType = tipo
    End Sub

    Private Sub ColumnaDeGrafico_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        CargarComandos()
        ' Rebuilds the menu whenever the query's catalog changes; both subscriptions are released
        ' in ClearResources when the view model is disposed.
        AddHandler ColumnaViewModel.Query.CatalogoCambiado, AddressOf CargarComandos
        AddHandler ColumnaViewModel.Disposed, AddressOf ClearResources
    End Sub

    Private Sub FormatoExecute()
        ' The panel re-runs only when OpenColumnProperties on the Format view returns True.
        If ColumnaViewModel.OpenColumnProperties(VistasPropiedadesColumna.Format) Then Panel.ExcuteAsync()
    End Sub

    Private Function FormatoCanExecute() As Boolean
        Return Not ColumnaViewModel.Column.ConsultaBloqueada
    End Function

    Private Sub CambiarEjeYExecute()
        ColumnaViewModel.ChartShowOnSecondaryAxis = Not ColumnaViewModel.ChartShowOnSecondaryAxis
    End Sub

    Private Sub HideExecute()
        ColumnaViewModel.Visible = False
    End Sub

    Private Function HideCanExecute() As Boolean
        Return ColumnaViewModel.Visible
    End Function

    Private Sub DisplayExecute()
        ColumnaViewModel.Visible = True
    End Sub

    Private Function DisplayCanExecute() As Boolean
        Return Not ColumnaViewModel.Visible
    End Function

    Public Sub ClearResources(sender As Object, e As EventArgs)
        ' The sender is the disposed view model, so the handlers are removed from the same objects
        ' they were added to in ColumnaDeGrafico_Loaded.
        Dim cvm = DirectCast(sender, SydadexQueryColumnViewModel)
        RemoveHandler cvm.Disposed, AddressOf ClearResources
        RemoveHandler cvm.Query.CatalogoCambiado, AddressOf CargarComandos
    End Sub


#Region "DragDrop"
    ''' <summary>
    ''' Cuando se suelta un columna arriba de la columna, por ejemplo cuando el usuario quiere
    ''' sustituir una columna por otra.
    ''' </summary>
    Private Sub ColumnaDeGrafico_PreviewDrop(sender As Object, e As DragEventArgs)

        ' The dragged object is read from DragDropHelper rather than from e.Data.
        Dim data = DragDropHelper.DraggingObject
        ' A non-filter business item replaces this column and the drop is marked handled.
        ' Otherwise, only a measure that is not calculated gets a chance through TryDropItem, and
        ' Handled follows its result.
        If TypeOf data Is ICommonBusinessItem AndAlso Not DirectCast(data, ICommonBusinessItem).EsFiltro Then
            ColumnaViewModel.SustituirObjeto(data)
            e.Handled = True
        Else
            If ColumnaViewModel.IsMeasureNotCalculated Then
                e.Handled = ColumnaViewModel.TryDropItem(data)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Cuando se arrastra un objeto sobre la columna
    ''' </summary>
    Private Sub ColumnaDeGrafico_PreviewDragOver(sender As Object, e As DragEventArgs)
        Dim data = DragDropHelper.DraggingObject
        ' Dragging several objects at once is refused outright.
        If e.IsMultiDrag Then
            e.Effects = DragDropEffects.None
            e.Handled = True
        Else
            ' Filter objects (ObjetoFiltrado, or business items flagged EsFiltro) are marked
            ' handled here; any other single item is left unhandled.
            e.Handled = (TypeOf data Is ObjetoFiltrado) OrElse (TypeOf data Is ICommonBusinessItem AndAlso DirectCast(data, ICommonBusinessItem).EsFiltro)
        End If
    End Sub


#End Region

#Region "OnMouse"
    ''' <summary>
    ''' Controls the link control functions.
    ''' </summary>
    Private Class ColumnaDeGraficoLinkControl
        Inherits BarSplitButtonItemLinkControl
        ''' <summary>
        ''' Gets the custom item that is being controlled by this ControlLink.
        ''' </summary>
        Private ReadOnly Property CustomItem As ColumnaDeGrafico
            Get
                ' Nothing if the link control hosts a different split-button type.
                Return TryCast(SplitButtonItem, ColumnaDeGrafico)
            End Get
        End Property

        Protected Overrides Sub OnPreviewDrop(e As DragEventArgs)
            ' This item's handler runs before the base behaviour, so Handled may already be set
            ' when the base sees the event.
            CustomItem.ColumnaDeGrafico_PreviewDrop(Me, e)
            MyBase.OnPreviewDrop(e)
        End Sub

        Protected Overrides Sub OnPreviewDragOver(e As DragEventArgs)
            CustomItem.ColumnaDeGrafico_PreviewDragOver(Me, e)
            MyBase.OnPreviewDragOver(e)
        End Sub

        ''' <summary>
        ''' En lugar de abrir el popup con los controles, lo que hacemos
        ''' es abrir el diálogo de menú de contexto.
        ''' </summary>
        Protected Overrides Sub OnPreviewMouseLeftButtonDown(e As System.Windows.Input.MouseButtonEventArgs)
            ' Marking the press handled keeps the base split button from reacting to it; the menu
            ' opens on release instead.
            e.Handled = True
        End Sub

        ''' <summary>
        ''' Btn left button up
        ''' </summary>
        Protected Overrides Sub OnMouseLeftButtonUp(e As System.Windows.Input.MouseButtonEventArgs)
            ' Builds the popup first if CargarComandos has cleared it, then shows it.
            CustomItem.CreatePopUp()
            ShowPopup()
            e.Handled = True
        End Sub

        ''' <summary>
        ''' Btn right button up
        ''' </summary>
        Protected Overrides Sub OnMouseRightButtonUp(e As System.Windows.Input.MouseButtonEventArgs)
            ' A right-button release behaves exactly like a left-button release.
            OnMouseLeftButtonUp(e)
        End Sub

    End Class
#End Region

    ''' <summary>
    ''' Gets the link instance created by this control.
    ''' </summary>
    Private Class ColumnaDeGraficoLink
        Inherits BarSplitButtonItemLink

    End Class

End Class
