Imports System.Windows
Imports System.Windows.Controls
Imports ValmeZo
Imports Sydadex.Sql

Namespace Reports

''' <summary>
''' Wraps the ControlCatalogo found in its template and re-raises that control's double-click on
''' filtered objects.
''' </summary>
Public Class ExploradorCatalogo
    Inherits ContentControl
    Implements IControlWithCatalogView

#Region "Campos"

    ''' <summary>
    ''' Catálogo mostrado para poder seleccionar los elementos necesarios
    ''' </summary>
    Public Shared ReadOnly CatalogoProperty As DependencyProperty = DependencyProperty.Register("Catalogo", GetType(ICommonCatalog), GetType(ExploradorCatalogo))
    ''' <summary>
    ''' Ancho del control del catálogo cuando está visible.
    ''' </summary>
    Public Shared ReadOnly CatalogoWidthProperty As DependencyProperty = DependencyProperty.Register("CatalogoWidth", GetType(Double), GetType(ExploradorCatalogo), New FrameworkPropertyMetadata(CDbl(275)))
    ''' <summary>
    ''' El catalogo se muestra o no.
    ''' </summary>
    Public Shared ReadOnly CatalogoVisibilityProperty As DependencyProperty = DependencyProperty.Register("CatalogoVisibility", GetType(Visibility), GetType(ExploradorCatalogo), New FrameworkPropertyMetadata(Visibility.Visible))

    ''' <summary>
    ''' Si tiene raices en 'expandido', los muestra o no. Para usar con el botón expand en ejemplo.
    ''' </summary>
    Public Shared ReadOnly IsCatalogExpandedProperty As DependencyProperty = DependencyProperty.Register("IsCatalogExpanded", GetType(Boolean), GetType(ExploradorCatalogo), New FrameworkPropertyMetadata(True))

    ''' <summary>
    ''' Tipo del nodo raíz si se puede identificar. Por si tenemos varios catálogos
    ''' </summary>
    Public Shared ReadOnly CatalogNodeTypeProperty As DependencyProperty = DependencyProperty.Register("CatalogNodeType", GetType(Type), GetType(ExploradorCatalogo))

    ''' <summary>
    ''' Parámetros del constructor del nodo raíz del catálogo. Por si tenemos varios catálogos
    ''' </summary>
    Public Shared ReadOnly CatalogNodeParametersProperty As DependencyProperty = DependencyProperty.Register("CatalogNodeParameters", GetType(IEnumerable(Of Object)), GetType(ExploradorCatalogo))


#End Region

#Region "Propiedades"

    ''' <summary>
    ''' Catálogo que se muestra en el combo de búsqueda de catálogos.
    ''' </summary>
    Public Property Catalogo As ICommonCatalog
        Get
            Return GetValue(CatalogoProperty)
        End Get
        Set(value As ICommonCatalog)
            SetValue(CatalogoProperty, value)
        End Set
    End Property


    ''' <summary>
    ''' Ancho, en pixels, del catalogo cuando está visible 
    ''' </summary>
    Public Property CatalogoWidth As Double
        Get
            Return GetValue(CatalogoWidthProperty)
        End Get
        Set(ByVal value As Double)
            SetValue(CatalogoWidthProperty, value)
        End Set
    End Property


    ''' <summary>
    ''' Visibilidad del control del catalogo. Usado para abrirlo y cerrarlo
    ''' </summary>
    Public Property CatalogoVisibility As Visibility
        Get
            Return GetValue(CatalogoVisibilityProperty)
        End Get
        Set(value As Visibility)
            SetValue(CatalogoVisibilityProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' Indica el si se muestrean las raices expandidas o no.
    ''' </summary>
    Public Property IsCatalogExpanded As Boolean
        Get
            Return GetValue(IsCatalogExpandedProperty)
        End Get
        Set(value As Boolean)
            SetValue(IsCatalogExpandedProperty, value)
        End Set
    End Property

    Public Property CatalogNodeType As Type
        Get
            Return GetValue(CatalogNodeTypeProperty)
        End Get
        Set(value As Type)
            SetValue(CatalogNodeTypeProperty, value)
        End Set
    End Property

    Public Property CatalogNodeParameters As IEnumerable(Of Object)
        Get
            Return GetValue(CatalogNodeParametersProperty)
        End Get
        Set(value As IEnumerable(Of Object))
            SetValue(CatalogNodeParametersProperty, value)
        End Set
    End Property

#End Region

    Public Sub New()
        Dim rd = New ResourceDictionary With {
                        .Source = New Uri("pack://application:,,,/DorsaVel;component/EditorConsulta/Controls/ExploradorCatalogoTemplate.xaml", UriKind.Absolute)}
        ' The template is looked up with the control's type as key, as in the other templated
        ' controls.
        Template = rd(GetType(ExploradorCatalogo))
        ' When testing, there may be no layout pass to apply the template. Applying it here runs
        ' OnApplyTemplate so _CatalogControl is found right away.
        If CurrentDomain.IsTesting Then ApplyTemplate()
    End Sub


#Region "Obtencion y gestión de subordinados"

    ''' <summary>
    ''' Assigned only in OnApplyTemplate.
    ''' </summary>
    Dim _CatalogControl As ControlCatalogo
    ''' <summary>
    ''' Se invoca cuando el template está aplicado, para que podamos obtener la situación a partir del template de todos los elementos.
    ''' 
    ''' Además, se suscribe al doble click sobre objetos filtrados del ControlCatalogo
    ''' 
    ''' </summary>
    Public Overrides Sub OnApplyTemplate()
        MyBase.OnApplyTemplate()
        ' The template must contain an element named "ControlCatalogo" of type ControlCatalogo. If
        ' it is missing, the next lines fail on Nothing, and if it has another type, CType throws.
        _CatalogControl = CType(Template.FindName("ControlCatalogo", Me), ControlCatalogo)
        ' Applies the inner template as well while testing, so its tree view is available without
        ' layout.
        If CurrentDomain.IsTesting Then _CatalogControl.ApplyTemplate()

        ' Each call subscribes to whichever ControlCatalogo the current template holds.
        AddHandler _CatalogControl.ObjetoFiltradoDoubleClick, AddressOf OnObjetoFiltradoDoubleClick

    End Sub
#End Region

    ''' <summary>
    ''' Permite la captura de doble click del explorador
    ''' </summary>
    Public Event ObjetoFiltradoDoubleClick(sender As Object, objetoFiltrado As ObjetoFiltrado)
    Private Sub OnObjetoFiltradoDoubleClick(sender As Object, objetoFiltrado As ObjetoFiltrado)
        ' The sender from the inner control is passed on unchanged, so handlers do not receive
        ' this explorer as sender.
        RaiseEvent ObjetoFiltradoDoubleClick(sender, objetoFiltrado)
    End Sub

    ''' <summary>
    ''' Devuelve el árbol del catálogo de este control
    ''' </summary>
    Public Function TreeViewCatalog() As TreeView Implements IControlWithCatalogView.TreeViewCatalog
        ' Returns Nothing until the template has been applied and the inner control found.
        Return _CatalogControl?.TreeViewCatalog
    End Function

    Public Sub OnLocalizeBussinesItem() Implements IControlWithCatalogView.OnLocalizeBussinesItem
        ' Locating an item only ever sets the roots to expanded and never collapses them.
        IsCatalogExpanded = True
    End Sub
End Class
End Namespace
