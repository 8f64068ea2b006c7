' Shows the children of one root Nodo, set through NodoPadre, in a TreeView that loads its own
' template from a resource dictionary. The root can also be built by reflection from
' TipoNodoDinamico and NodoPadreDinamico. When NodoPadre changes, the tree is cleared. Then either
' the root itself is added (MostrarComoPadre), or its children are moved out of the root into the
' tree's own Items, and the tree listens for later changes to them. BindableSelectedValue mirrors
' SelectedValue in both directions, and _IsChangingSelection keeps the two from feeding each
' other. The control also bolds nodes chosen by a predicate together with their ancestors, passes
' drops on to the root, scrolls while dragging and filters by search text shown with Ctrl+F.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports System.Windows.Threading
Imports DevExpress.Xpf.Bars
Imports ValmeZo
Imports Sydadex.Sql

Namespace Controls
Public Class TreeViewExtendido
    Inherits TreeView

#Region " Constructor "

    Public Sub New()

        ' The dictionary entry is looked up with the control's type as its key, so the XAML must
        ' hold the ControlTemplate under that key.
        Dim rd = New ResourceDictionary With {.Source = New Uri("pack://application:,,,/DorsaVel;component/Themes/TreeViewExtendidoTemplate.xaml", UriKind.Absolute)}
        Template = rd(GetType(TreeViewExtendido))

    End Sub

#End Region

#Region "Template"

    Private CuadroBusqueda As TextBoxConBoton
    Public Overrides Sub OnApplyTemplate()
        MyBase.OnApplyTemplate()

        ' FiltrarNodos, ClearFilter and the Ctrl+F handler all use CuadroBusqueda, so they rely on
        ' the template having been applied first.
        CuadroBusqueda = CType(Template.FindName("PART_SearchBox", Me), TextBoxConBoton)
        Dim CapaBoton = CType(Template.FindName("PART_ButtonUnmarkNodes", Me), Button)

        ' The template must contain a Button named PART_ButtonUnmarkNodes, because its Command is
        ' set here without a null check.
        CapaBoton.Command = DesmarcarNodosCommand

    End Sub

#End Region

#Region " Comandos "

    ''' <summary>
    ''' Exposed so the template can bind to it. It filters with the current text of the search box.
    ''' </summary>
    Private _FilterCommand As New Comando(Sub() FiltrarNodos)
    Public ReadOnly Property FilterCommand As Comando
        Get
            Return _FilterCommand
        End Get
    End Property

    Private _ClearFilterCommand As New Comando(Sub() ClearFilter)
    Public ReadOnly Property ClearFilterCommand As Comando
        Get
            Return _ClearFilterCommand
        End Get
    End Property

    ''' <summary>
    ''' Private, and only wired to the unmark button in OnApplyTemplate.
    ''' </summary>
    Private ReadOnly DesmarcarNodosCommand As New Comando(Sub() DesmarcarNodos())

#End Region

#Region " SelectedValue "

    ''' <summary>
    ''' True only while SelectBindableSelectedValue changes IsSelected on nodes. The resulting
    ''' SelectedItemChanged then does not write back into BindableSelectedValue and re-enter the
    ''' search.
    ''' </summary>
    Private _IsChangingSelection As Boolean

    Protected Overrides Sub OnSelectedItemChanged(e As RoutedPropertyChangedEventArgs(Of Object))
        ' While the flag is set, the base handler is skipped too, so a programmatic selection
        ' raises no SelectedItemChanged event.
        If Not _IsChangingSelection Then
            BindableSelectedValue = SelectedValue
            MyBase.OnSelectedItemChanged(e)
        End If
    End Sub

#Region " Propiedades "

    Public Shared ReadOnly MostrarCuadroBusquedaProperty As DependencyProperty = DependencyProperty.Register("MostrarCuadroBusqueda", GetType(Boolean), GetType(TreeViewExtendido), New PropertyMetadata(False))
    Public Property MostrarCuadroBusqueda As Boolean
        Get
            Return GetValue(MostrarCuadroBusquedaProperty)
        End Get
        Set(ByVal value As Boolean)
            SetValue(MostrarCuadroBusquedaProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' Writable counterpart of the read-only SelectedValue. Setting it from a binding runs
    ''' SelectBindableSelectedValue to select the matching node.
    ''' </summary>
    Public Shared ReadOnly BindableSelectedValueProperty As DependencyProperty = DependencyProperty.Register("BindableSelectedValue", GetType(Object),
                                                                                           GetType(TreeViewExtendido), New FrameworkPropertyMetadata(AddressOf OnBindableSelectedValuePropertyChanged))
    Public Property BindableSelectedValue As Object
        Get
            Return GetValue(BindableSelectedValueProperty)
        End Get
        Set(value As Object)
            SetValue(BindableSelectedValueProperty, value)
        End Set
    End Property

    Private Shared Sub OnBindableSelectedValuePropertyChanged(tv As TreeViewExtendido, e As DependencyPropertyChangedEventArgs)
        tv.SelectBindableSelectedValue()
    End Sub

    Private Sub SelectBindableSelectedValue()

        ' The values are compared by reference. When they are already the same, which is the case
        ' after OnSelectedItemChanged copied SelectedValue across, nothing is searched.
        If SelectedValue Is BindableSelectedValue Then Exit Sub

        _IsChangingSelection = True
        Dim selectedNode As Nodo = SelectedItem

        ' With no SelectedValuePath, a node matches only if it is the value itself. Otherwise the
        ' property named by the path is read by reflection and compared with Object.Equals. For
        ' example, path "Id" and value 5 select the first node whose Id equals 5. Only a plain
        ' property name resolves: a dotted path finds no property, so Nothing is compared.
        Dim valueNode = Me.TodosLosSubNodos(Of Nodo)(True).FirstOrDefault(Function(n) If(SelectedValuePath.IsNullOrEmpty, n Is BindableSelectedValue, Object.Equals(n?.GetType.GetProperty(SelectedValuePath)?.GetValue(n), BindableSelectedValue)))

        ' With no matching node, the current selection is left as it is.
        If valueNode IsNot Nothing Then
            If selectedNode IsNot Nothing Then selectedNode.IsSelected = False
            valueNode.IsSelected = True
            ' Focus is queued at Render priority, so it runs after the current selection change
            ' has been processed.
            Dispatcher.BeginInvoke(Sub() valueNode.Focus(), DispatcherPriority.Render)
        End If

        _IsChangingSelection = False

    End Sub

#End Region

#End Region

#Region " Nodos Marcados "

#Region " Propiedad NodosMarcados "

    ''' <summary>
    ''' Read-only outside the class. It is set only by MarcarNodos and DesmarcarNodos, and is
    ''' Nothing whenever nothing is marked.
    ''' </summary>
    Private Shared ReadOnly NodosMarcadosPropertyKey As DependencyPropertyKey = DependencyProperty.RegisterReadOnly("NodosMarcados", GetType(IList(Of Nodo)), GetType(TreeViewExtendido), New FrameworkPropertyMetadata(Nothing))
    Public Shared ReadOnly NodosMarcadosProperty As DependencyProperty = NodosMarcadosPropertyKey.DependencyProperty
    Public Property NodosMarcados As IList(Of Nodo)
        Get
            Return GetValue(NodosMarcadosProperty)
        End Get
        Protected Set(ByVal value As IList(Of Nodo))
            SetValue(NodosMarcadosPropertyKey, value)
        End Set
    End Property

#End Region

#Region " Propiedad Marcar Nodos "

    ''' <summary>
    ''' En el predicate se indicará cuáles son los nodos que se desean marcar y su condición.
    ''' </summary>
    Public Sub MarcarNodos(predicate As Func(Of Nodo, Boolean))

        '' Desmarco los nodos que ya estaban marcados
        DesmarcarNodos()

        ' Collects each matching node together with its ancestors. It is assigned even when empty,
        ' so "none matched" gives an empty list, not Nothing.
        Dim lst As New List(Of Nodo)

        '' Para cada nodo, compruebo si debe estar marcado o no.
        For Each n In Me.TodosLosSubNodos(Of Nodo)(True)
            If predicate.Invoke(n) Then MarcarNodo(lst, n)
        Next

        NodosMarcados = lst

    End Sub

    ''' <summary>
    ''' Bolds the node and walks up NodoPadre, stopping at the root or at the first ancestor already
    ''' in the list. For example, marking C under B under A gives [C, B, A]; then marking D, a
    ''' sibling of C, adds only D. The node itself is added without a Contains check, so a node
    ''' already listed as an ancestor is added again if it matches too.
    ''' </summary>
    Private Shared Sub MarcarNodo(list As IList, n As Nodo)
        n.FontWeight = FontWeights.Bold
        list.Add(n)
        If n.NodoPadre IsNot Nothing AndAlso Not list.Contains(n.NodoPadre) Then MarcarNodo(list, n.NodoPadre)
    End Sub

    ''' <summary>
    ''' Restores normal weight on every listed node. Does nothing when nothing is marked.
    ''' </summary>
    Private Sub DesmarcarNodos()
        If NodosMarcados Is Nothing Then Exit Sub
        For Each n In NodosMarcados
            n.FontWeight = FontWeights.Normal
        Next
        NodosMarcados = Nothing
    End Sub

#End Region

#End Region

#Region " Propiedad Nodo Padre "

    Public Shared ReadOnly NodoPadreProperty As DependencyProperty = DependencyProperty.Register("NodoPadre", GetType(Nodo), GetType(TreeViewExtendido), New PropertyMetadata(AddressOf NodoPadre_Cambiado))

    Public Property NodoPadre As Nodo
        Get
            Return GetValue(NodoPadreProperty)
        End Get
        Set(ByVal value As Nodo)
            SetValue(NodoPadreProperty, value)
        End Set
    End Property

    Private Shared Sub NodoPadre_Cambiado(obj As DependencyObject, e As DependencyPropertyChangedEventArgs)

        Dim tv As TreeViewExtendido = obj

        ' Items are cleared in every case, so setting NodoPadre to Nothing empties the tree.
        tv.Items.Clear()

        If tv.NodoPadre IsNot Nothing Then

            '' Si el nodo padre quiere actuar como padre, se añade.
            '' Esto se usa en el Favorito, que en reality siempre es un padre.
            If tv.NodoPadre.MostrarComoPadre Then

                '' Si el padre cambia, el padre anterior se debe actualizar
                '' (forzamos a que vuelva a realizar el autoexpand)
                If tv.NodoPadre.NodoPadre IsNot Nothing Then
                    ' The root is taken out of its previous parent's Items before being added
                    ' here, so it is not held by two item collections at once.
                    tv.NodoPadre.NodoPadre.Items.Remove(tv.NodoPadre)
                    tv.NodoPadre.NodoPadre.ActualizarSinEventos()
                End If

                tv.Items.Add(tv.NodoPadre)
                tv.NodoPadre.Actualizar()
                tv.SelectBindableSelectedValue()
            Else

                ' Children are moved into the tree by ActualizarNodos, and the
                ' SubNodosActualizados handler repeats that whenever the root's children change.
                tv.NodoPadre.ActualizarSinEventos()
                tv.ActualizarNodos()

                '' Si cambien los subnodos actualizar el TreeView
                AddHandler tv.NodoPadre.SubNodosActualizados, AddressOf tv.ActualizarNodos

            End If

            ' TreeViewDeRepresentacion points the root back at this tree. It is cleared again on
            ' the old root below.
            tv.AllowDrop = tv.NodoPadre.AllowDrop
            tv.NodoPadre.TreeViewDeRepresentacion = tv

        End If

        '' Si el nodo es INodeNotifyChanges, suscribimos tree view a los eventos de cambios
        If TypeOf e.NewValue Is INodeNotifyChanges Then AddHandler CType(e.NewValue, INodeNotifyChanges).NodeChanged, AddressOf tv.OnNodoPadreNotifyChanges
        If TypeOf e.OldValue Is INodeNotifyChanges Then RemoveHandler CType(e.OldValue, INodeNotifyChanges).NodeChanged, AddressOf tv.OnNodoPadreNotifyChanges

        If e.OldValue IsNot Nothing Then TryCast(e.OldValue, Nodo).TreeViewDeRepresentacion = Nothing
        If e.OldValue IsNot Nothing Then RemoveHandler CType(e.OldValue, Nodo).SubNodosActualizados, AddressOf tv.ActualizarNodos

    End Sub

    Protected Overrides Sub OnMouseRightButtonUp(e As MouseButtonEventArgs)

        '' Se modifica el dx context menu a mano porque el que tiene definido el nodo padre hay que asignarlo
        '' solo en el treeview de representacion (una vez extraidos sus hijos, para que el dxcontextmenu de
        '' cada hijo tenga prioridad).
        '' Si se asigna en el Set del NodoPadre, interfiere con el de cada Nodo, ya que se crea un BindableBinding.
        If BarManager.GetDXContextMenu(Me) IsNot NodoPadre?.PopUpMenu Then BarManager.SetDXContextMenu(Me, NodoPadre?.PopUpMenu)

        MyBase.OnMouseRightButtonUp(e)

    End Sub

#End Region

#Region " Propiedad Tipo de nodo para NodoPadreDinamico "

    ''' <summary>
    ''' Changing the type rebuilds the dynamic root at once.
    ''' </summary>
    Public Shared ReadOnly TipoNodoDinamicoProperty As DependencyProperty = DependencyProperty.Register("TipoNodoDinamico", GetType(Type), GetType(TreeViewExtendido), New FrameworkPropertyMetadata(AddressOf OnTipoNodoDinamicoPropertyChanged))
    Public Property TipoNodoDinamico As Type
        Get
            Return GetValue(TipoNodoDinamicoProperty)
        End Get
        Set(ByVal value As Type)
            SetValue(TipoNodoDinamicoProperty, value)
        End Set
    End Property

    Private Shared Sub OnTipoNodoDinamicoPropertyChanged(tv As TreeViewExtendido, e As DependencyPropertyChangedEventArgs)
        tv.CreateNewNodoPadreDinamico()
    End Sub

#End Region

#Region " Propiedad Nodo Padre Dinamico "

    ''' <summary>
    ''' Uses the same callback as NodoPadreDinamico, so toggling it also rebuilds the root. Old and
    ''' new values are Booleans, not sequences, so the rebuild branch is always taken.
    ''' </summary>
    Public Shared ReadOnly AllowNullParameterProperty As DependencyProperty = DependencyProperty.Register("AllowNullParameter", GetType(Boolean), GetType(TreeViewExtendido), New PropertyMetadata(AddressOf NodoPadreDinamico_Cambiado))
    Public Property AllowNullParameter As Boolean
        Get
            Return GetValue(AllowNullParameterProperty)
        End Get
        Set(ByVal value As Boolean)
            SetValue(AllowNullParameterProperty, value)
        End Set
    End Property

    Public Shared ReadOnly NodoPadreDinamicoProperty As DependencyProperty = DependencyProperty.Register("NodoPadreDinamico", GetType(Object), GetType(TreeViewExtendido), New PropertyMetadata(AddressOf NodoPadreDinamico_Cambiado))
    Public Property NodoPadreDinamico As Object
        Get
            Return GetValue(NodoPadreDinamicoProperty)
        End Get
        Set(ByVal value As Object)
            SetValue(NodoPadreDinamicoProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' Has no callback. It is only read when no constructor matches the parameters.
    ''' </summary>
    Public Shared ReadOnly LimpiarConConstructorNuloProperty As DependencyProperty = DependencyProperty.Register("LimpiarConConstructorNulo", GetType(Boolean), GetType(TreeViewExtendido))
    Public Property LimpiarConConstructorNulo As Boolean
        Get
            Return GetValue(LimpiarConConstructorNuloProperty)
        End Get
        Set(ByVal value As Boolean)
            SetValue(LimpiarConConstructorNuloProperty, value)
        End Set
    End Property

    Private Shared Sub NodoPadreDinamico_Cambiado(obj As DependencyObject, e As DependencyPropertyChangedEventArgs)

        Dim tv As TreeViewExtendido = obj

        ' When both the old and new values are sequences with the same content, the current root
        ' is kept instead of constructing a new one.
        If TypeOf e.NewValue Is IEnumerable AndAlso TypeOf e.OldValue Is IEnumerable AndAlso CType(e.NewValue, IEnumerable).TieneLoMismo(e.OldValue) Then
            tv.NodoPadre = tv.NodoPadre
        Else
            tv.CreateNewNodoPadreDinamico()
        End If

    End Sub

    Private Sub CreateNewNodoPadreDinamico()

        ' With no type, or a Nothing parameter that is not allowed, the existing root is kept.
        If TipoNodoDinamico Is Nothing Then Me.NodoPadre = Me.NodoPadre : Exit Sub

        If Not AllowNullParameter AndAlso NodoPadreDinamico Is Nothing Then Me.NodoPadre = Me.NodoPadre : Exit Sub

        ' An array is used as the argument list and a single value is wrapped. For example, {1,
        ' "x"} looks for a constructor (Integer, String), and 7 looks for (Integer). A Nothing
        ' parameter gives no arguments, which selects the parameterless constructor.
        Dim parameters() As Object = If(NodoPadreDinamico Is Nothing, Nothing,
                              If(NodoPadreDinamico.GetType.IsArray,
                                  NodoPadreDinamico,
                                  {NodoPadreDinamico}))

        ' A Nothing element is looked up as type Object.
        Dim types = If(parameters, New Object() {}).Select(Function(o) If(o Is Nothing, GetType(Object), o.GetType)).ToArray
        Dim constructor = TipoNodoDinamico.GetConstructor(types)

        If constructor IsNot Nothing Then
            Me.NodoPadre = constructor.Invoke(parameters)
        Else
            ' If no constructor fits, the root is cleared only when LimpiarConConstructorNulo is
            ' set; otherwise the current root stays.
            If LimpiarConConstructorNulo Then
                Me.NodoPadre = Nothing
            Else
                Me.NodoPadre = Me.NodoPadre
            End If
        End If

    End Sub

#End Region

#Region " Círculo de eventos "

#Region " Cambios en el nodo padre "

    ''' <summary>
    ''' Cuando se detecte un cambio en el nodo padre (añadir/eliminar hijos) se lanza este evento.
    ''' </summary>
    Public Event NodoPadreChangesNotified As EventHandler

    ''' <summary>
    ''' Re-raises the current root's NodeChanged, with this tree as the sender.
    ''' </summary>
    Private Sub OnNodoPadreNotifyChanges(sender As Object, e As EventArgs)
        RaiseEvent NodoPadreChangesNotified(Me, e)
    End Sub

#End Region

#Region " Drag & Drop "

    Private Sub TryDrop(sender As Object, e As DragEventArgs) Handles Me.Drop

        ' Re-raises the drop on the root, so the root's own drop handling applies. The flag stops
        ' re-entry while the event is being re-raised.
        If NodoPadre Is Nothing OrElse RaisingDropOnChildren Then Exit Sub
        RaisingDropOnChildren = True
        NodoPadre.[RaiseEvent](e)
        RaisingDropOnChildren = False

        '' Una vez soltado sobre los hijos del NodoPadre, si se añadió un Item
        If NodoPadre.Items.Count > 0 Then
            ' Anything the drop added to the root's Items is moved into the tree.
            ExtraerNodos()
        End If

    End Sub
    Private RaisingDropOnChildren As Boolean

    Private Sub TreeViewDragEnter(sender As Object, e As DragEventArgs) Handles Me.DragEnter
        ' Takes focus only when a Nodo is being dragged.
        If TypeOf DragDropHelper.DraggingObject Is Nodo Then Focus()
    End Sub

    '' Al hacer drag sobre el treeview deben verse las opciones para soltar.
    Private Sub TreeViewDragOver(sender As Object, e As DragEventArgs) Handles Me.PreviewDragOver

        ' Scrolls 20 units for each PreviewDragOver while the pointer is within 60 of an edge. For
        ' example, with ActualHeight 400, a pointer at Y 350 is past 340 and scrolls down.
        Dim sv = Me.VisualTreeChilds(Of ScrollViewer).FirstOrDefault

        If sv IsNot Nothing Then
            Dim scrollMargin As Double = 60
            Dim currentScrollPosition = e.GetPosition(Me).Y
            Dim scrollOffset As Double = 20

            If currentScrollPosition < scrollMargin Then
                sv.ScrollToVerticalOffset(sv.VerticalOffset - scrollOffset) 'Scroll Up
            ElseIf currentScrollPosition > ActualHeight - scrollMargin Then
                sv.ScrollToVerticalOffset(sv.VerticalOffset + scrollOffset) 'Scroll Down
            End If
        End If

    End Sub

    ''' <summary>
    ''' The list is copied before moving nodes, because removing from NodoPadre.Items while
    ''' enumerating it would fail.
    ''' </summary>
    Private Sub ExtraerNodos()
        For Each n In NodoPadre.Items.Cast(Of Nodo).ToList
            NodoPadre.Items.Remove(n)
            Items.Add(n)
        Next
    End Sub

#End Region

#End Region

#Region " Acciones nodo padre "

    ''' <summary>
    ''' The current nodes are captured before Items.Clear, so their expansion state can be reapplied
    ''' to the new nodes. The bound value is then selected again because the old node objects are
    ''' gone.
    ''' </summary>
    Private Sub ActualizarNodos()

        Dim ln = Me.SubNodos()
        Items.Clear()
        ExtraerNodos()
        Nodo.ExpandirNodosComoAnteriorMente(Me, ln)

        SelectBindableSelectedValue()

    End Sub

#End Region

#Region " Funciones externas "
    Private Sub FiltrarNodos()
        ' The text is wrapped in asterisks, so "abc" becomes "*abc*".
        Nodo.FiltrarElementos(Items, $"*{CuadroBusqueda.Text}*")
    End Sub
    Private Sub ClearFilter()
        ' Clears the box, then reapplies the filter with the empty text.
        CuadroBusqueda.Text = String.Empty
        FiltrarNodos()
    End Sub
    Protected Sub CatchOnKeyDown(sender As Object, e As System.Windows.Input.KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+F shows or hides the search box and focuses it when shown. Handled stops the key
        ' from going further.
        If e.Key = Key.F AndAlso Device.IsControlKeyDown Then
            MostrarCuadroBusqueda = Not MostrarCuadroBusqueda
            If MostrarCuadroBusqueda Then Me.CuadroBusqueda.Focus()
            e.Handled = True
        End If
    End Sub
#End Region

End Class
End Namespace
