Imports System.Collections
Imports System.Windows.Controls
Imports System.Windows.Input
Imports System.Windows.Media
Imports DevExpress.Xpf.Bars

''' <summary>
''' Tree node of every tree in the suite. Its children are built on demand: ObtenedorHijos gives
''' the model objects and ConstructorNodos makes a node of each one; Actualizar rebuilds them.
''' </summary>
Public Class Nodo
    Inherits TreeViewItem
    Implements INodeNotifyChanges

    Public Sub New()
        _DragDropHelper = New DragDropHelper(Me, Function() CanDoDragDrop())
    End Sub

#Region " Presentation "
    Private _Texto As String
    Public Property Texto As String
        Get
            Return _Texto
        End Get
        Set(value As String)
            _Texto = value
            ActualizarCabecera()
        End Set
    End Property

    Private _TextoDrop As String
    ''' <summary>Text handed on when the node is dragged; the node's text unless set.</summary>
    Public Property TextoDrop As String
        Get
            Return If(_TextoDrop, Texto)
        End Get
        Set(value As String)
            _TextoDrop = value
        End Set
    End Property

    Private _Icono As ImageSource
    Public Property Icono As ImageSource
        Get
            Return _Icono
        End Get
        Set(value As ImageSource)
            _Icono = value
            ActualizarCabecera()
        End Set
    End Property

    Private _Icons As IEnumerable(Of ImageSource)
    ''' <summary>Extra images shown before the icon.</summary>
    Public Property Icons As IEnumerable(Of ImageSource)
        Get
            Return _Icons
        End Get
        Set(value As IEnumerable(Of ImageSource))
            _Icons = value
            ActualizarCabecera()
        End Set
    End Property

    Private Sub ActualizarCabecera()
        Dim panel As New StackPanel With {.Orientation = Orientation.Horizontal}
        For Each img In If(Icons, {}).Concat({Icono}).Where(Function(i) i IsNot Nothing)
            panel.Children.Add(New Image With {.Source = img, .Width = 16, .Height = 16, .Margin = New Thickness(0, 0, 3, 0)})
        Next
        panel.Children.Add(New TextBlock With {.Text = Texto})
        Header = panel
    End Sub

    Public Property IsMultipleSelected As Boolean
#End Region

#Region " Behaviour "
    Public Property AllowEdit As Boolean
    ''' <summary>Called with the new text when the node is renamed in place.</summary>
    Public Property UpdateTextSource As Action(Of String)
    ''' <summary>Expands the node as soon as it loads.</summary>
    Public Property AutoExpandir As Boolean
    ''' <summary>Whether other objects can be dropped on the node.</summary>
    Public Property Dropable As Boolean = True
    ''' <summary>In a TreeViewExtendido the node itself is shown as the root, not only its children.</summary>
    Public Property MostrarComoPadre As Boolean
    Public Property Comandos As IEnumerable(Of Comando)
    Public Property PopupItems As IEnumerable(Of BarItem)
    Public Property ComandoDobleClick As Comando
    Public Property TreeViewDeRepresentacion As Controls.TreeViewExtendido

    ''' <summary>Context menu: the popup items, else the commands.</summary>
    Public ReadOnly Property PopUpMenu As PopupMenu
        Get
            If PopupItems IsNot Nothing Then Return DXFunctions.CrearPopUpMenu(PopupItems)
            If Comandos IsNot Nothing Then Return DXFunctions.CrearPopUpMenu(Comandos.CreateBarItems(True))
            Return Nothing
        End Get
    End Property

    Private ReadOnly _DragDropHelper As DragDropHelper
    Protected ReadOnly Property DragDropHelper As DragDropHelper
        Get
            Return _DragDropHelper
        End Get
    End Property
#End Region

#Region " Children "
    ''' <summary>Gives the model objects of the children, from this node.</summary>
    Public Property ObtenedorHijos As Func(Of Nodo, IEnumerable)
    ''' <summary>Makes the node of one model object.</summary>
    Public Property ConstructorNodos As Func(Of Object, Nodo)

    Private _NodoPadre As Nodo
    Public ReadOnly Property NodoPadre As Nodo
        Get
            Return _NodoPadre
        End Get
    End Property

    ''' <summary>The node this one was built under, also when a tree shows it at its root.</summary>
    Public ReadOnly Property PadreReal As Nodo
        Get
            Return _NodoPadre
        End Get
    End Property

    Private HijosCargados As Boolean

    Public Event SubNodosActualizados As EventHandler

    ''' <summary>Builds the children again from ObtenedorHijos and tells who listens.</summary>
    Public Sub Actualizar()
        ActualizarSinEventos()
        RaiseEvent SubNodosActualizados(Me, EventArgs.Empty)
    End Sub

    Public Sub ActualizarSinEventos()
        If ObtenedorHijos Is Nothing OrElse ConstructorNodos Is Nothing Then Exit Sub
        HijosCargados = True
        Dim expandidos = SubNodos(Of Nodo)().ToList
        Items.Clear()
        For Each item In If(ObtenedorHijos.Invoke(Me), {})
            Dim n = ConstructorNodos.Invoke(item)
            If n IsNot Nothing Then AddNodo(n)
        Next
        ExpandirNodosComoAnteriorMente(Me, expandidos)
    End Sub

    Friend Sub LeerHijosSiHaceFalta()
        If Not HijosCargados Then ActualizarSinEventos()
    End Sub

    Public Sub AddNodo(n As Nodo)
        n._NodoPadre = Me
        Items.Add(n)
    End Sub

    Public Sub AddItem(o As Object)
        AddNodo(ConstructorNodos.Invoke(o))
    End Sub

    ''' <summary>Adds the node of o just before nodoPosicion.</summary>
    Public Sub InsertItem(nodoPosicion As Nodo, o As Object)
        Dim n = ConstructorNodos.Invoke(o)
        n._NodoPadre = Me
        Dim index = Items.IndexOf(nodoPosicion)
        Items.Insert(If(index < 0, Items.Count, index), n)
    End Sub

    ''' <summary>Adds item to the model (when the node holds one) and its node to the tree.</summary>
    Public Sub AddNewChild(Of T)(item As T)
        Dim ops = TryCast(Me, INodeContainerOnItemOperations(Of T))
        ops?.OnItemOperationStarted()
        TryCast(Me, INodeContainer(Of T))?.AddItemInModel(item)
        ops?.OnItemOperationCompleted()
        AddItem(item)
        NotifyNodeChanged()
    End Sub

    ''' <summary>Takes this node's item out of its parent's model, and the node out of the tree.</summary>
    Public Sub RemoveFromParent(Of T)()
        Dim parent = NodoPadre
        Dim ops = TryCast(parent, INodeContainerOnItemOperations(Of T))
        ops?.OnItemOperationStarted()
        TryCast(parent, INodeContainer(Of T))?.RemoveItemFromModel(CType(Me, INodeReorganizable(Of T)).Item)
        ops?.OnItemOperationCompleted()
        EliminarNodo()
        parent?.NotifyNodeChanged()
    End Sub

    ''' <summary>The tree that shows the node.</summary>
    Public ReadOnly Property TreeView As System.Windows.Controls.TreeView
        Get
            Return Me.VisualTreeAncestor(Of System.Windows.Controls.TreeView)()
        End Get
    End Property

    ''' <summary>Takes the node out of its parent (or of the tree that shows it).</summary>
    Public Sub EliminarNodo()
        Dim owner = ItemsControl.ItemsControlFromItemContainer(Me)
        If owner IsNot Nothing Then owner.Items.Remove(Me)
        If _NodoPadre IsNot Nothing AndAlso _NodoPadre.Items.Contains(Me) Then _NodoPadre.Items.Remove(Me)
        _NodoPadre = Nothing
    End Sub

    Public Function SubNodos(Of T As Nodo)() As IEnumerable(Of T)
        Return Items.OfType(Of T)()
    End Function

    Public Function ImDescendantOf(n As Nodo) As Boolean
        Dim p = NodoPadre
        While p IsNot Nothing
            If p Is n Then Return True
            p = p.NodoPadre
        End While
        Return False
    End Function

    Protected Overrides Sub OnExpanded(e As RoutedEventArgs)
        If Not HijosCargados Then ActualizarSinEventos()
        MyBase.OnExpanded(e)
    End Sub

    ''' <summary>Reads the children as soon as the node loads, not only when it is expanded.</summary>
    Public Property AutoLeerHijos As Boolean

    Private Sub Nodo_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        If Not HijosCargados AndAlso (AutoLeerHijos OrElse AutoExpandir) Then ActualizarSinEventos()
        If AutoExpandir Then IsExpanded = True
        ' Until its children are read, a stand-in child gives the node its expander.
        If Not HijosCargados AndAlso ObtenedorHijos IsNot Nothing AndAlso Items.Count = 0 Then Items.Add(New TreeViewItem)
    End Sub

    ''' <summary>Expands the nodes of items whose text matches a node expanded before.</summary>
    Public Shared Sub ExpandirNodosComoAnteriorMente(items As ItemsControl, anteriores As IEnumerable(Of Nodo))
        For Each anterior In anteriores.Where(Function(n) n.IsExpanded)
            Dim nuevo = items.Items.OfType(Of Nodo).FirstOrDefault(Function(n) n.Texto = anterior.Texto AndAlso n.GetType Is anterior.GetType)
            If nuevo IsNot Nothing Then
                nuevo.IsExpanded = True
                ExpandirNodosComoAnteriorMente(nuevo, anterior.SubNodos(Of Nodo))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Shows the nodes whose text fits the pattern (* and ? wildcards), with their ancestors.
    ''' Returns whether any node of items is shown.
    ''' </summary>
    Public Shared Function FiltrarElementos(items As ItemCollection, pattern As String) As Boolean
        Dim anyVisible = False
        For Each n In items.OfType(Of Nodo)()
            n.LeerHijosSiHaceFalta()
            Dim childVisible = FiltrarElementos(n.Items, pattern)
            Dim visible = childVisible OrElse (n.Texto IsNot Nothing AndAlso n.Texto Like pattern.Replace("[", "[[]"))
            n.Visibility = If(visible, Visibility.Visible, Visibility.Collapsed)
            If childVisible AndAlso pattern.Trim("*"c) <> "" Then n.IsExpanded = True
            anyVisible = anyVisible OrElse visible
        Next
        Return anyVisible
    End Function
#End Region

#Region " Changes "
    Public Event NodeChanged As EventHandler Implements INodeNotifyChanges.NodeChanged

    Public Sub RaiseNodeChanged() Implements INodeNotifyChanges.RaiseNodeChanged
        RaiseEvent NodeChanged(Me, EventArgs.Empty)
    End Sub

    ''' <summary>Tells this node's listeners and its parents' that the tree changed.</summary>
    Protected Sub NotifyNodeChanged()
        Dim n = Me
        While n IsNot Nothing
            n.RaiseNodeChanged()
            n = n.NodoPadre
        End While
    End Sub
#End Region

#Region " Mouse and drag and drop "
    Private Sub Nodo_MouseDoubleClick(sender As Object, e As MouseButtonEventArgs) Handles Me.MouseDoubleClick
        If e.Source IsNot Me Then Exit Sub
        If ComandoDobleClick IsNot Nothing AndAlso ComandoDobleClick.CanExecute(Me) Then
            ComandoDobleClick.Execute(Me)
            e.Handled = True
        End If
    End Sub

    Private Sub Nodo_MouseRightButtonUp(sender As Object, e As MouseButtonEventArgs) Handles Me.MouseRightButtonUp
        If e.Source IsNot Me Then Exit Sub
        Dim menu = PopUpMenu
        If menu IsNot Nothing Then
            IsSelected = True
            menu.ShowPopup(Me)
            e.Handled = True
        End If
    End Sub

    Private Sub Nodo_PreviewMouseMove(sender As Object, e As MouseEventArgs) Handles Me.PreviewMouseMove
        NodoPreviewMouseMove(sender, e)
    End Sub

    Protected Overridable Sub NodoPreviewMouseMove(sender As Object, e As MouseEventArgs)
    End Sub

    Private Sub Nodo_PreviewDragEnter(sender As Object, e As DragEventArgs) Handles Me.PreviewDragEnter
        NodoPreviewDragEnter(sender, e)
    End Sub

    Protected Overridable Sub NodoPreviewDragEnter(sender As Object, e As DragEventArgs)
    End Sub

    ''' <summary>Whether the node can be dragged now: when it has a drop text.</summary>
    Protected Overridable Function CanDoDragDrop() As Boolean
        Return TextoDrop IsNot Nothing
    End Function

    ''' <summary>Drags this node (with its drop text) when the mouse moves with the button down.</summary>
    Protected Sub PerformNodeDragDrop(e As MouseEventArgs)
        If DragDropHelper.CanDoDragDrop(e) Then
            DragDropHelper.DoDragDrop(DataFormats.Text, TextoDrop, GetType(Nodo), Me)
            e.Handled = True
        End If
    End Sub

    Private Sub Nodo_Drop(sender As Object, e As DragEventArgs) Handles Me.Drop
        If Not e.Handled AndAlso Dropable Then OnDrop(e)
    End Sub

    ''' <summary>
    ''' Default drop: when the node holds a model of T items (INodeContainer), the dragged object, or
    ''' the item ChooseItem makes of it, is added as a child.
    ''' </summary>
    Protected Overridable Sub OnDrop(e As DragEventArgs)
        Dim dragged = DragDropHelper.DraggingObject
        If dragged Is Nothing OrElse dragged Is Me Then Exit Sub
        For Each container In [GetType].GetInterfaces.Where(Function(i) i.IsGenericType AndAlso i.GetGenericTypeDefinition Is GetType(INodeContainer(Of )))
            Dim itemType = container.GetGenericArguments(0)
            Dim item As Object = Nothing
            If itemType.IsInstanceOfType(dragged) Then
                item = dragged
            Else
                Dim chooser = [GetType].GetInterfaces.FirstOrDefault(Function(i) i.IsGenericType AndAlso
                                                                    i.GetGenericTypeDefinition Is GetType(INodeContainerCustomChooseItemOf(Of ,)) AndAlso
                                                                    i.GetGenericArguments(0) Is itemType AndAlso
                                                                    i.GetGenericArguments(1).IsInstanceOfType(dragged))
                If chooser IsNot Nothing Then item = chooser.GetMethod("ChooseItem").Invoke(Me, {dragged})
            End If
            If item Is Nothing Then Continue For
            Dim rejecter = GetType(INodeContainerRejectChildren(Of )).MakeGenericType(itemType)
            If rejecter.IsInstanceOfType(Me) AndAlso (CBool(rejecter.GetProperty("RejectChildrenInAnyCase").GetValue(Me)) OrElse
                                                     (CBool(rejecter.GetProperty("RejectChildrenByDefault").GetValue(Me)) AndAlso Not Keyboard.Modifiers.HasFlag(ModifierKeys.Control))) Then Exit Sub
            Dim validator = GetType(INodeContainerChooseItemValidator(Of )).MakeGenericType(itemType)
            If validator.IsInstanceOfType(Me) AndAlso Not CBool(validator.GetMethod("IsValidItem").Invoke(Me, {dragged, item})) Then Continue For
            GetType(Nodo).GetMethod(NameOf(AddNewChild)).MakeGenericMethod(itemType).Invoke(Me, {item})
            e.Handled = True
            Exit Sub
        Next
    End Sub
#End Region

    Public Overrides Function ToString() As String
        Return Texto
    End Function

End Class
