' Lets the user pick one or several nodes in a modal dialog from a tree rooted at a given parent
' node. The shared Seleccionar and SelectMultipleNodes functions build the panel and preselect the
' nodes that match a predicate. On cancel they return the nodes matching that predicate instead of
' the user's choice. Accepting runs an optional validation predicate on the selected node; without
' one it only requires a selection, and double-clicking a node accepts directly. A flat list of
' nodes can be shown by wrapping it in a hidden container root.
Imports System.Windows
Imports System.Windows.Markup
Imports ValmeZo.ColumnasSql
Imports Sydadex
Imports ValmeZo
Imports ValmeZo.App
Namespace Paneles
Public Partial Class PanelSeleccionNodo : Inherits PanelBase


#Region "Propiedades"

  Public ReadOnly Property SelectedNode As Nodo
    Get
      Return treeView.SelectedItem
    End Get
  End Property

  Public ReadOnly Property SelectedNodes As IEnumerable(Of Nodo)
    Get
      Return treeView.SelectedItems(Of Nodo)()
    End Get
  End Property

  Public Property Description As String
  Public Property DescriptionImage As String

#End Region

#Region "Constructor"

  Sub New(title As String, description As String, descriptionImage As String, nodoPadre As Nodo, validarSeleccion As Predicate(Of Nodo), seleccionMultiple As Boolean)
    MyBase.New(title)
    ' The update command does nothing and its CanExecute always returns False, so nothing can run
    ' it from this panel.
    UpdateNodesCommand = New Comando(Sub()
                                     End Sub, Function() False)
    InitializeComponent()
    Me.Description = description
    Me.DescriptionImage = descriptionImage
    Behaviors.TreeViewSelectionMultipleBehavior.SetAllowMultipleSelection(treeView, seleccionMultiple)
    treeView.NodoPadre = nodoPadre
    Validation = validarSeleccion
    Me.DataContext = New Clon(Me)
    StartSize = New Size(300, 450)
    AcceptIconVisible = False
    CerrarSinPreguntar = True
  End Sub

#End Region

#Region "Eventos Ui"

  Private Sub OnTreeViewMouseDoubleClick(sender As Object, e As Input.MouseButtonEventArgs) Handles treeView.MouseDoubleClick
    If SelectedNode IsNot Nothing Then Me.Aceptar()
  End Sub

#End Region

#Region "Métodos públicos"

  ''' <summary>
  ''' When a validation predicate is given it alone decides and sees only SelectedNode; without one,
  ''' an empty selection is refused with a message.
  ''' </summary>
  Public Overrides Function GuardarCambios() As Boolean
    If Validation IsNot Nothing Then
      Return Validation.Invoke(SelectedNode)
    ElseIf SelectedNode Is Nothing AndAlso treeView.SelectedItems.Count = 0 Then
      UserInteraction.Box(Common.Language.Literals.YouMustSelectAnItem)
      Return False
    End If
    Return True
  End Function

  Public Shared Function SelectMultipleNodes(Of T As Nodo)(title As String, description As String, nodoPadre As Nodo, defaultSelected As Predicate(Of T)) As IEnumerable(Of T)
    Dim wnd = New PanelSeleccionNodo(title, description, Nothing, nodoPadre, Nothing, True)
    If defaultSelected IsNot Nothing Then wnd.treeView.SelectMultipleNodes(defaultSelected)
    ' On cancel the result is Nothing when there is no default predicate; otherwise the tree is
    ' searched again for the nodes matching it, so cancelling returns the defaults.
    Return If(VentanaBase.MostrarVentana(wnd),
      wnd.SelectedNodes.Cast(Of T),
      If(defaultSelected Is Nothing, Nothing, wnd.treeView.FindNodes(defaultSelected)))
  End Function

  Public Shared Function Seleccionar(Of T As Nodo)(title As String, nodoPadre As Nodo, validarSeleccion As Predicate(Of Nodo)) As T
    Return Seleccionar(Of T)(title, Nothing, Nothing, nodoPadre, validarSeleccion, Nothing)
  End Function

  Public Shared Function Seleccionar(Of T As Nodo)(title As String, nodoPadre As Nodo, validarSeleccion As Predicate(Of Nodo), defaultSelected As Predicate(Of T)) As T
    Return Seleccionar(Of T)(title, Nothing, Nothing, nodoPadre, validarSeleccion, defaultSelected)
  End Function

  Public Shared Function Seleccionar(Of T As Nodo)(title As String, nodos As IEnumerable(Of Nodo), validarSeleccion As Predicate(Of Nodo), defaultSelected As Predicate(Of T)) As T
    Return Seleccionar(Of T)(title, Nothing, Nothing, New NodoContenedor(nodos), validarSeleccion, defaultSelected)
  End Function

  ''' <summary>
  ''' Single-selection form: if defaultSelected matches node X, the dialog opens on X and cancelling
  ''' still returns X, while accepting returns whatever node is selected.
  ''' </summary>
  Public Shared Function Seleccionar(Of T As Nodo)(title As String, description As String, descriptionImage As String, nodoPadre As Nodo, validarSeleccion As Predicate(Of Nodo), defaultSelected As Predicate(Of T)) As T
    Dim wnd = New PanelSeleccionNodo(title, description, descriptionImage, nodoPadre, validarSeleccion, False)
    wnd.treeView.SelectNode(defaultSelected)
    Return If(VentanaBase.MostrarVentana(wnd),
      wnd.SelectedNode,
      If(defaultSelected Is Nothing, Nothing, wnd.treeView.FindNode(defaultSelected)))
  End Function


#End Region

#Region "Implementación"
  Private ReadOnly Validation As Predicate(Of Nodo)

#Region "UpdateNodes - ShowSearch"
  Public Property UpdateNodesCommand As Comando
  Public Property ShowSearch As Boolean
#End Region

#End Region

  ''' <summary>
  ''' Hidden root that is not shown itself, expands automatically and returns the given list as its
  ''' children.
  ''' </summary>
  Private Class NodoContenedor : Inherits Nodo
    Sub New(nodos As IEnumerable(Of Nodo))
      MostrarComoPadre = False
      AutoExpandir = True
      ObtenedorHijos = Function(n) nodos
      ConstructorNodos = Function(n)
        Dim nodo = CType(n, Nodo)
        ' A node that already has a parent is detached first, so it can be attached under this
        ' container.
        If nodo.NodoPadre IsNot Nothing Then nodo.EliminarNodo()
        Return nodo
      End Function
    End Sub
  End Class

End Class
End Namespace
