' Presents a catalog as a templated WPF control whose look comes from a separate XAML resource
' dictionary loaded once in the shared constructor. Dependency properties carry the catalog, a
' drag-folders flag, and the node type and parameters, so they can be bound from XAML. When the
' template is applied, the control stores the tree view part and subscribes to the value list's
' double-click. It then turns that double-click into an ObjetoFiltradoDoubleClick event carrying
' the list's object and its selected values.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports ValmeZo
Imports DorsaVel.Controls

Namespace Reports
Public Class ControlCatalogo
    Inherits Control

    ''' <summary>
    ''' Runs once for the type: the template stored in the dictionary under the ControlCatalogo type
    ''' key becomes the default Template for every instance, so no theme style is needed.
    ''' </summary>
    Shared Sub New()
        Dim r As New ResourceDictionary() With {
                .Source = New Uri("pack://application:,,,/DorsaVel;component/EditorConsulta/Controls/ControlCatalogoTemplate.xaml", UriKind.Absolute)
            }
        Control.TemplateProperty.OverrideMetadata(GetType(ControlCatalogo), New FrameworkPropertyMetadata(r(GetType(ControlCatalogo))))
    End Sub


    ''' <summary>
    ''' When the domain reports testing, the template is applied at once, so TreeViewCatalog and the
    ''' double-click handler exist without waiting for the control to be shown.
    ''' </summary>
    Public Sub New()
        If Sydadex.Sql.CurrentDomain.IsTesting Then
            ApplyTemplate()
        End If
    End Sub

    Public Shared ReadOnly CatalogoProperty As DependencyProperty = DependencyProperty.Register(
        NameOf(Catalogo), GetType(Common.ICommonCatalog), GetType(ControlCatalogo))

    Public Property Catalogo As Common.ICommonCatalog
        Get
            Return GetValue(CatalogoProperty)
        End Get
        Set
            SetValue(CatalogoProperty, Value)
        End Set
    End Property


    Public Shared ReadOnly AllowDragFoldersProperty As DependencyProperty = DependencyProperty.Register(
        NameOf(AllowDragFolders), GetType(Boolean), GetType(ControlCatalogo))

    Public Property AllowDragFolders As Boolean
        Get
            Return GetValue(AllowDragFoldersProperty)
        End Get
        Set
            SetValue(AllowDragFoldersProperty, Value)
        End Set
    End Property

    Public Shared ReadOnly CatalogNodeTypeProperty As DependencyProperty = DependencyProperty.Register(
            "CatalogNodeType", GetType(Type), GetType(ControlCatalogo))

    Public Property CatalogNodeType As Type
        Get
            Return GetValue(CatalogNodeTypeProperty)
        End Get
        Set
            SetValue(CatalogNodeTypeProperty, Value)
        End Set
    End Property

    Public Shared ReadOnly CatalogNodeParametersProperty As DependencyProperty = DependencyProperty.Register(
            "CatalogNodeParameters", GetType(IEnumerable(Of Object)), GetType(ControlCatalogo))

    Public Property CatalogNodeParameters As IEnumerable(Of Object)
        Get
            Return GetValue(CatalogNodeParametersProperty)
        End Get
        Set
            SetValue(CatalogNodeParametersProperty, Value)
        End Set
    End Property


    ''' <summary>
    ''' Assigned only in OnApplyTemplate, so it stays Nothing until the template has been applied.
    ''' </summary>
    Public ReadOnly Property TreeViewCatalog As TreeViewExtendido

    Public Overrides Sub OnApplyTemplate()
        MyBase.OnApplyTemplate()
        ' The template must supply both named parts, because the value list is used below without
        ' a null check.
        _TreeViewCatalog = CType(Template.FindName("PART_CatalogTreeView", Me), TreeViewExtendido)
        Dim val = CType(Template.FindName("PART_ValueList", Me), ControlListValores)
        AddHandler val.ListaDobleClick, New MouseButtonEventHandler(AddressOf ControlListValores_ListaDobleClick)
    End Sub

    Public Event ObjetoFiltradoDoubleClick(sender As Object, objetoFiltrado As ObjetoFiltrado)

    Private Sub ControlListValores_ListaDobleClick(sender As Object, e As MouseButtonEventArgs)

        ' Only a ControlListValores sender raises the event, and any other sender is ignored.
        Dim control = TryCast(sender, ControlListValores)

        If control IsNot Nothing Then
            RaiseEvent ObjetoFiltradoDoubleClick(control, New ObjetoFiltrado(control.Objeto, control.ValoresSeleccionados))
        End If

    End Sub

End Class
End Namespace
