Imports Sydadex.BI.Core

Namespace Controles
''' <summary>
''' Árbol de elementos del modelo: muestra como raíces los hijos de <see cref="ElementoPadre"/> (o los
''' elementos añadidos con <see cref="NuevoHijo"/>), filtrados por <see cref="ElementosPermitidos"/>, y carga
''' cada rama al expandirla (<see cref="BingoTreeNode"/>). El botón derecho muestra las acciones del elemento.
''' </summary>
Friend Class BingoTreeView
    Inherits ComponentFactory.Krypton.Toolkit.KryptonTreeView

    Private WithEvents _ElementoPadre As ClaseBase
    Private _ElementosPermitidos As New List(Of TiposBase)

    Public Property MostrarOcultos As Boolean = False

    ''' <summary>Doble clic sobre un nodo: lleva su elemento.</summary>
    Public Event DobleClicEvent As EventHandler(Of SydadexBaseEventArgs)

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal elementoPermitido As TiposBase)
        Me.New()
        _ElementosPermitidos.Add(elementoPermitido)
    End Sub

    Public Sub New(ByVal miPadre As ClaseBase, ByVal elementoPermitido As TiposBase)
        Me.New(elementoPermitido)
        ElementoPadre = miPadre
    End Sub

    Public ReadOnly Property ElementosPermitidos As IEnumerable(Of TiposBase)
        Get
            Return _ElementosPermitidos
        End Get
    End Property

    Public Sub EstablecerUnSoloElementoPermitido(ByVal t As TiposBase)
        EstablecerElementosPermitidos(t)
    End Sub

    Public Sub EstablecerElementosPermitidos(ByVal ParamArray tipos() As TiposBase)
        _ElementosPermitidos = New List(Of TiposBase)(tipos)
        Recargar()
    End Sub

    Public Property ElementoPadre As ClaseBase
        Get
            Return _ElementoPadre
        End Get
        Set(ByVal value As ClaseBase)
            _ElementoPadre = value
            Recargar()
        End Set
    End Property

    Private Sub Recargar()
        LimpiarNodos()
        If _ElementoPadre Is Nothing Then Return
        If ImageList Is Nothing AndAlso TypeOf _ElementoPadre.Repo.UI Is Repositorio.UIRepo Then
            ImageList = CType(_ElementoPadre.Repo.UI, Repositorio.UIRepo).ImageList16
        End If
        ' Leer los hijos lanza NuevoHijo por cada uno: se quitan las raíces que éste ha añadido y los hijos entran en su orden.
        Dim hijos = _ElementoPadre.Hijos()
        LimpiarNodos()
        BeginUpdate()
        For Each h As ClaseBase In hijos
            AgregarRaiz(h, True)
        Next
        EndUpdate()
    End Sub

    ''' <summary>Al cerrarse el árbol (un selector cerrado), ni él ni sus nodos siguen a los elementos.</summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            _ElementoPadre = Nothing
            LimpiarNodos()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private Sub LimpiarNodos()
        For Each n As TreeNode In Nodes
            If TypeOf n Is BingoTreeNode Then CType(n, BingoTreeNode).EliminaHandlers()
        Next
        Nodes.Clear()
    End Sub

    ''' <summary>Un hijo nuevo del padre del árbol entra como raíz, como el de un nodo en su rama.</summary>
    Private Sub _ElementoPadre_NuevoHijo(ByVal sender As Object, ByVal e As SydadexNuevoHijoEventArgs) Handles _ElementoPadre.NuevoHijo
        AgregarRaiz(e.NuevoHijo, True)
    End Sub

    ''' <summary>Añade el elemento como raíz del árbol (sin filtrar su tipo).</summary>
    Public Sub NuevoHijo(ByVal elemento As ClaseBase)
        AgregarRaiz(elemento, False)
    End Sub

    Private Sub AgregarRaiz(ByVal h As ClaseBase, ByVal filtrar As Boolean)
        If h Is Nothing Then Throw New ArgumentNullException("h")
        If filtrar AndAlso _ElementosPermitidos.Count > 0 AndAlso Not _ElementosPermitidos.Contains(h.Tipo) Then Return
        If Not h.AccesoPermitido() OrElse (h.Oculto AndAlso Not MostrarOcultos) Then Return
        If ImageList Is Nothing AndAlso TypeOf h.Repo.UI Is Repositorio.UIRepo Then
            ImageList = CType(h.Repo.UI, Repositorio.UIRepo).ImageList16
        End If
        Dim nodo As New BingoTreeNode(Me, h)
        Nodes.Add(nodo)
        nodo.ElementosPermitidos = _ElementosPermitidos
    End Sub

    ''' <summary>El elemento del nodo seleccionado; al asignarlo se cargan las ramas hasta él.</summary>
    Public Property ElementoSeleccionado As ClaseBase
        Get
            If TypeOf SelectedNode Is BingoTreeNode Then Return CType(SelectedNode, BingoTreeNode).Elemento
            Return Nothing
        End Get
        Set(ByVal value As ClaseBase)
            If value Is Nothing Then
                SelectedNode = Nothing
                Return
            End If
            For Each n As TreeNode In Nodes
                If TypeOf n Is BingoTreeNode Then
                    Dim bn = CType(n, BingoTreeNode)
                    If bn.Elemento Is value OrElse bn.Elemento.EsDescendienteMio(value) Then bn.SeleccionarElemento(value)
                End If
            Next
        End Set
    End Property

    ''' <summary>Ordena las raíces y las ramas cargadas según la posición de sus elementos.</summary>
    Public Sub OrdenarNodos()
        Dim seleccionado = ElementoSeleccionado
        BeginUpdate()
        Ordenar(Nodes)
        EndUpdate()
        If seleccionado IsNot Nothing Then ElementoSeleccionado = seleccionado
    End Sub

    Private Sub Ordenar(ByVal nodos As TreeNodeCollection)
        Dim lista = nodos.OfType(Of BingoTreeNode)().Where(Function(n) n.Elemento IsNot Nothing).ToList
        If lista.Count <> nodos.Count Then Return
        lista.Sort(New BingoNodeSorter(New BingoBaseSorter))
        nodos.Clear()
        For Each n In lista
            nodos.Add(n)
            If Not n.TieneNodoFicticio Then Ordenar(n.Nodes)
        Next
    End Sub

    Protected Overrides Sub OnBeforeExpand(ByVal e As TreeViewCancelEventArgs)
        If TypeOf e.Node Is BingoTreeNode Then CType(e.Node, BingoTreeNode).BeforeExpand()
        MyBase.OnBeforeExpand(e)
    End Sub

    Protected Overrides Sub OnNodeMouseClick(ByVal e As TreeNodeMouseClickEventArgs)
        MyBase.OnNodeMouseClick(e)
        If e.Button = MouseButtons.Right AndAlso TypeOf e.Node Is BingoTreeNode Then
            SelectedNode = e.Node
            Dim el = CType(e.Node, BingoTreeNode).Elemento
            If el IsNot Nothing AndAlso TypeOf el.UI Is Comun.UIBase Then CType(el.UI, Comun.UIBase).AutoAcciones.ShowContextMenu(Me)
        End If
    End Sub

    ''' <summary>El botón derecho fuera de los nodos muestra las acciones del padre del árbol (p. ej. Nuevo objeto en un catálogo vacío).</summary>
    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        If e.Button <> MouseButtons.Right OrElse GetNodeAt(e.Location) IsNot Nothing Then Return
        If _ElementoPadre IsNot Nothing AndAlso TypeOf _ElementoPadre.UI Is Comun.UIBase Then CType(_ElementoPadre.UI, Comun.UIBase).AutoAcciones.ShowContextMenu(Me)
    End Sub

    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        MyBase.OnKeyDown(e)
        Dim el = ElementoSeleccionado
        If e.KeyCode = Keys.Delete AndAlso el IsNot Nothing AndAlso TypeOf el.UI Is Comun.UIBase Then CType(el.UI, Comun.UIBase).DeletePulsado()
    End Sub

    ''' <summary>Arrastrar un nodo lleva su elemento, si éste admite que se arrastre (y el formulario no ha hecho ya su propio arrastre).</summary>
    Protected Overrides Sub OnItemDrag(ByVal e As ItemDragEventArgs)
        MyBase.OnItemDrag(e)
        If Control.MouseButtons = MouseButtons.None Then Return
        Dim el = If(TypeOf e.Item Is BingoTreeNode, CType(e.Item, BingoTreeNode).Elemento, Nothing)
        If el IsNot Nothing AndAlso el.AdmiteDrag Then DoDragDrop(el, DragDropEffects.Copy Or DragDropEffects.Move)
    End Sub

    ''' <summary>Lo que se suelta sobre el árbol lo recibe el elemento del nodo bajo el puntero (o, fuera de los nodos, el padre del árbol), si admite drops.</summary>
    Private Function DestinoDrop(ByVal e As DragEventArgs) As ClaseBase
        Dim n = TryCast(GetNodeAt(PointToClient(New Point(e.X, e.Y))), BingoTreeNode)
        Dim el = If(n Is Nothing, _ElementoPadre, n.Elemento)
        If el IsNot Nothing AndAlso el.AdmiteDrop Then Return el
        Return Nothing
    End Function

    Protected Overrides Sub OnDragOver(ByVal e As DragEventArgs)
        Dim el = DestinoDrop(e)
        If el IsNot Nothing Then el.Elemento_DragOver(Me, e)
        MyBase.OnDragOver(e)
    End Sub

    Protected Overrides Sub OnDragDrop(ByVal e As DragEventArgs)
        Dim el = DestinoDrop(e)
        If el IsNot Nothing Then el.Elemento_DragDrop(Me, e)
        MyBase.OnDragDrop(e)
    End Sub

    Protected Overrides Sub OnNodeMouseDoubleClick(ByVal e As TreeNodeMouseClickEventArgs)
        MyBase.OnNodeMouseDoubleClick(e)
        If TypeOf e.Node Is BingoTreeNode Then
            RaiseEvent DobleClicEvent(Me, New SydadexBaseEventArgs(CType(e.Node, BingoTreeNode).Elemento))
        End If
    End Sub
End Class
End Namespace
