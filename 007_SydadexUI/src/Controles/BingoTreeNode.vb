' Tree node that mirrors one ClaseBase element and keeps itself in step through that element's
' events for name, icon, description, new child, deletion, move and reset. Children load lazily: a
' "?" placeholder child makes the node expandable until CargarNodosHijos replaces it with real
' nodes, and IntentaQuitarNodoFicticio drops it early when the element clearly has nothing to
' show. A type filter, ElementosPermitidos, is copied down to each child node it creates and,
' together with access and hidden checks, decides which child elements become nodes.
' EliminaHandlers detaches elements recursively before nodes are discarded, so a removed node
' stops reacting to element events.
Imports Sydadex.BI.Core
Imports Sydadex.BI.Repositorio

Namespace Controles
Friend Class BingoTreeNode
    Inherits ComponentFactory.Krypton.Toolkit.KryptonTreeNode

    ''' <summary>
    ''' WithEvents lets the Handles clauses below receive this element's events, and setting it to
    ''' Nothing detaches them.
    ''' </summary>
    Private WithEvents _Elemento As ClaseBase
    ''' <summary>
    ''' True while the only child is the "?" placeholder, which is a plain TreeNode and not a
    ''' BingoTreeNode.
    ''' </summary>
    Private _TieneNodoFicticio As Boolean = False
    Private _BingoTreeView As BingoTreeView
    ''' <summary>
    ''' An empty sequence means no type filter.
    ''' </summary>
    Private _ElementosPermitidos As IEnumerable(Of TiposBase) = New List(Of TiposBase)

    Public Property Elemento As ClaseBase
        Get
            Return _Elemento
        End Get
        Set(value As ClaseBase)
            _Elemento = value
        End Set
    End Property

    Public Function TieneNodoFicticio() As Boolean
        Return _TieneNodoFicticio
    End Function

    ''' <summary>
    ''' Clears every child node, not just the placeholder, so callers use it only right before
    ''' loading the real children.
    ''' </summary>
    Public Sub QuitarNodoFicticio()
        Nodes.Clear()
        _TieneNodoFicticio = False
    End Sub

    ''' <summary>
    ''' The placeholder makes the expand glyph appear, and collapsing keeps the real children
    ''' unloaded until the user expands the node.
    ''' </summary>
    Public Sub PonerNodoFicticio()
        Nodes.Add("?")
        _TieneNodoFicticio = True
        Collapse()
    End Sub

    Private Sub _Elemento_DescripcionCambiada(sender As Object, e As SydadexEmptyEventArgs) Handles _Elemento.DescripcionCambiada
        ActualizarTooltip()
    End Sub

    ''' <summary>
    ''' Without a UI repository the image index is left as it is, but SelectedImageIndex is still
    ''' matched to it so the icon does not change on selection.
    ''' </summary>
    Public Sub IconoCambiado() Handles _Elemento.IconoCambiado
        If Elemento.Repo().UI IsNot Nothing Then
            ImageIndex = CType(Elemento.Repo().UI, Repositorio.UIRepo).BuscarImageIndex(Elemento)
        End If
        SelectedImageIndex = ImageIndex
    End Sub

    ''' <summary>
    ''' Loads real children on first expansion, wrapped in a repository action named "Expandir
    ''' árbol". Holding Ctrl and Shift together skips loading and leaves the placeholder in place.
    ''' </summary>
    Public Sub BeforeExpand()
        If Not (My.Computer.Keyboard.CtrlKeyDown And My.Computer.Keyboard.ShiftKeyDown) Then
            If TieneNodoFicticio() Then
                Dim miRepo As Repo = Nothing
                If Not (Elemento Is Nothing) Then
                    miRepo = Elemento.Repo()
                End If
                If miRepo IsNot Nothing Then
                    miRepo.IniciaAccion("Expandir árbol")
                End If
                CargarNodosHijos()
                miRepo.FinalizaAccion("Expandir árbol")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Order matters: the placeholder goes in first, and IntentaQuitarNodoFicticio then removes it
    ''' only if the element is known to have nothing to show, so a new node is expandable by
    ''' default.
    ''' </summary>
    Public Sub New(miBingoTreeView As BingoTreeView, miElemento As ClaseBase)
        _BingoTreeView = miBingoTreeView
        Me.Elemento = miElemento
        Text = Elemento.Nombre
        PonerNodoFicticio()
        IntentaQuitarNodoFicticio()
        IconoCambiado()
        ActualizarTooltip()
    End Sub

    Private Sub ActualizarTooltip()
        ToolTipText = _Elemento.Descripcion.Trim
    End Sub

    Private Function BingoTreeView() As BingoTreeView
        Return _BingoTreeView
    End Function

    ''' <summary>
    ''' Puts the placeholder back so newly defined children are loaded on the next expansion. This
    ''' is skipped while the element's DataRow is in Added state.
    ''' </summary>
    Public Sub HijosDefinidos() Handles _Elemento.HijosDefinidos
        If Elemento.DataRow Is Nothing OrElse Elemento.DataRow.RowState <> DataRowState.Added Then
            If Not TieneNodoFicticio() Then
                PonerNodoFicticio()
            End If
        End If
    End Sub

    ''' <summary>
    ''' If children were already read, the placeholder goes when no child exists (empty filter) or
    ''' when no child's Tipo is in the filter; for example, filter {A} with children of types B and
    ''' C removes it. If children were not read yet, it goes only when PuedeTenerHijos is False.
    ''' </summary>
    Public Sub IntentaQuitarNodoFicticio()
        If TieneNodoFicticio() Then
            Dim quitar As Boolean
            If Elemento.HaLeidoHijos Then
                If ElementosPermitidos.Count() = 0 Then
                    quitar = True
                    For Each h In Elemento.Hijos()
                        quitar = False
                        Exit For
                    Next
                Else
                    quitar = True
                    For Each h In Elemento.Hijos()
                        If ElementosPermitidos.Contains(h.Tipo) Then
                            quitar = False
                            Exit For
                        End If
                    Next
                End If
            Else
                quitar = Not Elemento.PuedeTenerHijos
            End If
            If quitar Then
                QuitarNodoFicticio()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the children before clearing the placeholder, then adds them between BeginUpdate and
    ''' EndUpdate so the tree repaints once. The node must already be in a TreeView. Each child
    ''' passes through AgregarNodo's filters, so fewer nodes than children may appear.
    ''' </summary>
    Public Sub CargarNodosHijos()
        Dim hijos = Elemento.Hijos()
        QuitarNodoFicticio()
        TreeView.BeginUpdate()
        For Each h In hijos
            AgregarNodo(h)
        Next
        TreeView.EndUpdate()
    End Sub

    ''' <summary>
    ''' Recursion is skipped while the placeholder is present, because casting the "?" TreeNode to
    ''' BingoTreeNode would fail.
    ''' </summary>
    Public Sub EliminaHandlers()
        Elemento = Nothing
        If Not TieneNodoFicticio() Then
            For Each n As BingoTreeNode In Nodes
                n.EliminaHandlers()
            Next n
        End If
    End Sub

    ''' <summary>
    ''' Updates the text only for a node still in a tree whose element is not deleted, and re-sorts
    ''' the whole tree when the parent element orders its children alphabetically.
    ''' </summary>
    Public Sub NombreCambiado() Handles _Elemento.NombreCambiado
        If TreeView IsNot Nothing AndAlso Not Elemento.HaSidoBorrado Then
            If Text <> Elemento.Nombre Then
                Text = Elemento.Nombre
                Dim padre As ClaseBase = Elemento.Padre
                If padre IsNot Nothing AndAlso padre.OrdenarHijosAlfabeticamente Then
                    BingoTreeView().OrdenarNodos()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' While the placeholder is present, the new child is picked up on the next load, so only nodes
    ''' that already loaded their children add it directly.
    ''' </summary>
    Private Sub ElementoNuevoHijo(sender As Object, e As SydadexNuevoHijoEventArgs) Handles _Elemento.NuevoHijo
        If Not TieneNodoFicticio() Then
            AgregarNodo(e.NuevoHijo)
        End If
    End Sub

    Private Sub AgregarNodo(h As ClaseBase)
        If h Is Nothing Then
            Throw New ArgumentNullException("h")
        End If
        ' An empty filter lets every type through, and hidden elements pass only when the tree
        ' shows hidden elements.
        If (ElementosPermitidos.Count = 0 OrElse ElementosPermitidos.Contains(h.Tipo)) AndAlso h.AccesoPermitido() AndAlso (h.Oculto = False Or _BingoTreeView.MostrarOcultos) Then
            Dim nuevoNodo As New BingoTreeNode(BingoTreeView(), h)
            Nodes.Add(nuevoNodo)
            ' The constructor judged the placeholder against an empty filter. Assigning the
            ' parent's filter here runs that check again against the allowed types.
            nuevoNodo.ElementosPermitidos = ElementosPermitidos
            nuevoNodo.IntentaQuitarNodoFicticio()
        End If
    End Sub

    ''' <summary>
    ''' Detaches handlers first. When the node is in a tree, it collapses the parent if this was its
    ''' only child and then removes itself.
    ''' </summary>
    Public Sub ElementoEliminado() Handles _Elemento.ElementoEliminado
        EliminaHandlers()
        If TreeView IsNot Nothing Then
            If Parent IsNot Nothing Then
                If Parent.Nodes.Count = 1 Then
                    Parent.Collapse()
                End If
            End If
            Remove()
        End If
    End Sub

    ''' <summary>
    ''' For a root node, the element shown above is the tree's ElementoPadre.
    ''' </summary>
    Private Function PadreElemento() As ClaseBase
        Dim p As ClaseBase
        If Parent IsNot Nothing Then
            p = CType(Parent, BingoTreeNode).Elemento
        Else
            p = BingoTreeView().ElementoPadre
        End If
        Return p
    End Function

    ''' <summary>
    ''' A node whose element's Padre no longer matches the element it sits under is dropped. The
    ''' tree is re-sorted whenever the node was in a tree.
    ''' </summary>
    Public Sub ElementoMovido() Handles _Elemento.ElementoMovido
        Dim ctrl As BingoTreeView = BingoTreeView()
        If TreeView IsNot Nothing Then
            Dim padr As ClaseBase = PadreElemento()
            If padr IsNot Nothing Then
                If Not padr Is Elemento.Padre Then
                    EliminaHandlers()
                    Remove()
                End If
            End If
            ctrl.OrdenarNodos()
        Else
            EliminaHandlers()
        End If
    End Sub

    ''' <summary>
    ''' Throws away loaded children, detaching their handlers, and restores the placeholder so they
    ''' are rebuilt on the next expansion. Nothing happens if they were never loaded.
    ''' </summary>
    Private Sub _Elemento_ResetElement() Handles _Elemento.ResetElement
        If Not TieneNodoFicticio() Then
            For Each n As BingoTreeNode In Nodes
                n.EliminaHandlers()
            Next n
            Nodes.Clear()
            PonerNodoFicticio()
        End If
    End Sub

    ''' <summary>
    ''' Depth-first search for e's node that descends only into nodes whose element has e as a
    ''' descendant, loading their children along the way.
    ''' </summary>
    Private Function BuscaNodo(e As ClaseBase, ByVal nodeCollection As TreeNodeCollection) As BingoTreeNode
        For Each n As BingoTreeNode In nodeCollection
            If n.Elemento Is e Then
                Return n
            Else
                If n.Elemento.EsDescendienteMio(e) Then
                    If n.TieneNodoFicticio() Then
                        n.CargarNodosHijos()
                    End If
                    Dim nx As BingoTreeNode = BuscaNodo(e, n.Nodes)
                    If nx IsNot Nothing Then
                        Return nx
                    End If
                End If
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Setting the filter re-checks the placeholder and, when real children are loaded, pushes the
    ''' same sequence down to them recursively.
    ''' </summary>
    Public Property ElementosPermitidos As IEnumerable(Of TiposBase)
        Get
            Return _ElementosPermitidos
        End Get
        Set
            _ElementosPermitidos = Value
            IntentaQuitarNodoFicticio()
            If Not TieneNodoFicticio() Then
                For Each node As BingoTreeNode In Nodes
                    node.ElementosPermitidos = Value
                Next node
            End If
        End Set
    End Property

    ''' <summary>
    ''' Does nothing if the node for value is already selected. Otherwise it walks down, loading
    ''' children as needed, and visits every loaded child, not only ancestors of value. The exact
    ''' GetType test skips the "?" placeholder.
    ''' </summary>
    Friend Sub SeleccionarElemento(value As ClaseBase)
        If Not (TreeView.SelectedNode IsNot Nothing AndAlso (TypeOf (TreeView.SelectedNode) Is BingoTreeNode) AndAlso CType(TreeView.SelectedNode, BingoTreeNode).Elemento Is value) Then
            If value Is Elemento Then
                TreeView.SelectedNode = Me
            Else
                If TieneNodoFicticio() Then
                    CargarNodosHijos()
                End If
                For Each n As TreeNode In Nodes
                    If n.GetType() Is GetType(BingoTreeNode) Then
                        CType(n, BingoTreeNode).SeleccionarElemento(value)
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Expanded direct children come first, then their expanded descendants. Nodes under a
    ''' collapsed node are left out. The second ToList copies l so that AddRange does not enumerate
    ''' l while adding to it.
    ''' </summary>
    Public Function ExpandedNodes() As IEnumerable(Of BingoTreeNode)
        Dim l = (From n As BingoTreeNode In Nodes Where n.IsExpanded).ToList()
        l.AddRange(l.ToList().SelectMany(Function(n As BingoTreeNode) n.ExpandedNodes))
        Return l
    End Function

    ''' <summary>
    ''' Expands child nodes whose element is in lista and recurses only into the nodes it expanded.
    ''' </summary>
    Public Sub Expandir(lista As IEnumerable(Of ClaseBase))
        For Each n As BingoTreeNode In Nodes
            If lista.Contains(n.Elemento) Then
                n.Expand()
                n.Expandir(lista)
            End If
        Next
    End Sub
End Class
End Namespace
