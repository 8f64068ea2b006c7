' Shows a catalog's tables as a tree built from their relations and lets the user extend that tree
' by drag and drop. Tables with no incoming relation become root nodes of tvTablasRelacionadas.
' Selecting a node sets the Relacion and TablaSeleccionada properties, whose setters refresh the
' WHERE-clause box, the field tree and the object tree. Dropping a table on a node creates a
' relation from the node's table to the dropped one and opens its properties, and cancelling
' removes it again. Catalog events for changed relations, new tables and deleted elements rebuild
' the roots or clear the selection, so the view follows the model.
Imports Sydadex.BI.Recursos

Namespace EditorCatalogos

<BI.Core.AttMetaClase(BI.Core.TiposBase.Jerarquia)>
Friend Class ucHojaJerarquia
    Implements ucIHoja
    Dim Catalogo As BI.Catalogos.Catalogo
    ''' <summary>
    ''' The field tree is filled from whatever ElementoPadre it is given; the TablaSeleccionada
    ''' setter sets or clears it.
    ''' </summary>
    Private tvCampos As New Sydadex.UI.Controles.BingoTreeView(BI.Core.TiposBase.Campo)
    Private tvObjetos As New System.Windows.Forms.TreeView()
    ''' <summary>
    ''' Held only so that RelacionesCambiadasEvent reaches this control.
    ''' </summary>
    Private WithEvents Relaciones As BI.Catalogos.Relaciones
    ''' <summary>
    ''' Held only so that NuevoHijo can re-run AgregarNodosRaiz when a table is added.
    ''' </summary>
    Private WithEvents Tablas As BI.Catalogos.Tablas

    Public Sub New(ByVal c As BI.Catalogos.Catalogo)
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        Catalogo = c
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Dim X As Integer = Catalogo.Tablas.Count
        Dim Y As Integer = Catalogo.Relaciones.Count
        Relaciones = c.Relaciones
        Tablas = c.Tablas
        Me.tvTablasRelacionadas.AllowDrop = True
        ' Both trees take their icons from the catalog's UI repository, so c.Repo.UI must be a
        ' UIRepo or the cast fails.
        Me.tvTablasRelacionadas.ImageList = CType(c.Repo.UI, Sydadex.UI.Repositorio.UIRepo).ImageList16
        Me.tvObjetos.ImageList = CType(c.Repo.UI, Sydadex.UI.Repositorio.UIRepo).ImageList16
        Me.tvCampos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.hCampos.Panel.Controls.Add(Me.tvCampos)
        Me.tvObjetos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.hObjetos.Panel.Controls.Add(Me.tvObjetos)
        ' The header is hidden, but Titulo still reads its heading.
        Me.KryptonHeader1.Visible = False
        Me.Dock = System.Windows.Forms.DockStyle.Fill
        ' Builds the initial tree; the designer controls and the catalog must be set before this
        ' call.
        Reset()
    End Sub
    ''' <summary>
    ''' Clears the selection first so the setters empty the side panels, then drops every root node
    ''' and rebuilds from the catalog.
    ''' </summary>
    Public Sub Reset()
        Relacion = Nothing
        TablaSeleccionada = Nothing
        ' ToArray takes a snapshot because Eliminar removes nodes from the collection being
        ' walked.
        For Each n As NodoTablaRelacionada In tvTablasRelacionadas.Nodes.Cast(Of NodoTablaRelacionada).ToArray
            n.Eliminar()
        Next
        AgregarNodosRaiz()
    End Sub
#Disable Warning IDE1006 ' Estilos de nombres
    ''' <summary>
    ''' Adds roots for tables that have no incoming relation and are not already shown anywhere in
    ''' the tree, then prunes stale roots. With tables A, B, C and only A→B, the candidates are A
    ''' and C; A is added in the first pass because it has outgoing relations, C in the second, and
    ''' B stays out.
    ''' </summary>
    Public Sub AgregarNodosRaiz()
        Dim subtablasActuales As IEnumerable(Of BI.Catalogos.Tabla) = Me.Subtablas
        Dim tablasRaiz As BI.Catalogos.Tabla()
        ' And is not short-circuiting here, so both tests run for each table.
        tablasRaiz = Catalogo.Tablas.Where(Function(t) t.RelacionesConDestinoAqui.Count = 0 And Not subtablasActuales.Contains(t)).ToArray
        For Each t As BI.Catalogos.Tabla In tablasRaiz
            ' A non-zero count converts to True, so this pass adds only tables that head at least
            ' one relation, placing them before tables that stand alone.
            If t.RelacionesConOrigenAqui.Count Then
                tvTablasRelacionadas.Nodes.Add(New NodoTablaRelacionada(t))
            End If
        Next
        subtablasActuales = Me.Subtablas
        For Each t As BI.Catalogos.Tabla In tablasRaiz
            If t.RelacionesConOrigenAqui.Count = 0 Then
                tvTablasRelacionadas.Nodes.Add(New NodoTablaRelacionada(t))
            End If
        Next
        ' Prunes roots whose table is gone, is detached (its Tablas is Nothing), or has since
        ' gained an incoming relation and so is no longer a root.
        For Each n As NodoTablaRelacionada In tvTablasRelacionadas.Nodes.Cast(Of NodoTablaRelacionada).ToArray
            If n.Tabla Is Nothing OrElse n.Tabla.Tablas Is Nothing Then
                n.Eliminar()
            ElseIf n.Tabla.RelacionesConDestinoAqui.Count Then
                n.Eliminar()
            End If
        Next
    End Sub
#Enable Warning IDE1006 ' Estilos de nombres

    ''' <summary>
    ''' Collects each root's table plus what that root's Subtablas reports, so AgregarNodosRaiz can
    ''' skip tables already on screen.
    ''' </summary>
    Public Function Subtablas() As IEnumerable(Of BI.Catalogos.Tabla)
        Dim ret As New List(Of BI.Catalogos.Tabla)
        For Each n As NodoTablaRelacionada In Me.tvTablasRelacionadas.Nodes
            If n.Tabla IsNot Nothing Then ret.Add(n.Tabla)
            ret.AddRange(n.Subtablas)
        Next
        Return ret
    End Function

    ''' <summary>
    ''' WithEvents so that deleting the shown relation clears it through
    ''' _Relacion_AntesDeEliminarElemento.
    ''' </summary>
    WithEvents _Relacion As BI.Catalogos.Relacion

    ''' <summary>
    ''' Setting Nothing empties and disables the clause box and the properties button; any other
    ''' value shows its ClausulaWhere.
    ''' </summary>
    Public Property Relacion As BI.Catalogos.Relacion
        Get
            Return _Relacion
        End Get
        Set(ByVal value As BI.Catalogos.Relacion)
            _Relacion = value
            If value Is Nothing Then
                Me.txtRelacion.Text = ""
                Me.txtRelacion.Enabled = False
                Me.btnPropiedadesRelacion.Enabled = False
            Else
                Me.txtRelacion.Text = value.ClausulaWhere
                Me.txtRelacion.Enabled = True
                Me.btnPropiedadesRelacion.Enabled = True
            End If
        End Set
    End Property

    WithEvents _TablaSeleccionada As BI.Catalogos.Tabla

    Public Property TablaSeleccionada As BI.Catalogos.Tabla
        Get
            Return _TablaSeleccionada
        End Get
        Set(ByVal value As BI.Catalogos.Tabla)
            ' A table whose Tablas is Nothing is treated as no selection.
            If value IsNot Nothing AndAlso value.Tablas Is Nothing Then value = Nothing
            _TablaSeleccionada = value
            If value Is Nothing Then
                tvCampos.ElementoPadre = Nothing
            Else
                tvCampos.ElementoPadre = TablaSeleccionada.Campos
                Dim c As Controles.BingoTreeNode
                For Each c In tvCampos.Nodes
                    With CType(c.Elemento, BI.Catalogos.Campo)
                        ' Fields used in a relation are shaded grey. The loop only runs after
                        ' ElementoPadre has filled the tree's nodes.
                        If .SeUtilizaEnRelacion Then c.BackColor = Color.LightGray
                    End With
                Next
            End If
            For Each n As NodoTablaRelacionada In tvTablasRelacionadas.Nodes
                ' Every root node gets the new value, including Nothing, so the previous highlight
                ' can be cleared.
                n.ColorearTabla(value)
            Next
            ' Snapshot again, because each Eliminar removes a node from tvObjetos.
            For Each n As NodoObjetoEnTabla In tvObjetos.Nodes.Cast(Of Object).ToArray
                n.Eliminar()
            Next
            If value IsNot Nothing Then
                Dim objetos As IEnumerable(Of BI.Catalogos.Objeto) = _
                    TablaSeleccionada.ObjetosMemorizados(True)
                For Each o As BI.Catalogos.Objeto In Catalogo.Objetos.SubObjetos
                    ' Lists each catalog sub-object that includes any object the table has
                    ' memorised.
                    If o.IncluyeAlgunObjetoDe(objetos) Then
                        tvObjetos.Nodes.Add(New NodoObjetoEnTabla(o, value))
                    End If
                Next
                tvObjetos.ExpandAll()
            End If
        End Set
    End Property

    Private Sub tvTablasRelacionadas_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles tvTablasRelacionadas.AfterSelect
        Dim n As NodoTablaRelacionada = e.Node
        If n IsNot Nothing Then
            Relacion = n.Relacion
            TablaSeleccionada = n.Tabla
        Else
            Relacion = Nothing
            TablaSeleccionada = Nothing
        End If
    End Sub

    Private Sub btnPropiedadesRelacion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPropiedadesRelacion.Click
        If Relacion IsNot Nothing Then
            Relacion.UI.AbrirPropiedades()
        End If
    End Sub

    Private Sub _Relacion_AntesDeEliminarElemento(ByVal Elemento As BI.Core.ClaseBase, ByVal args As BI.Core.SydadexAntesEventArgs) Handles _Relacion.AntesDeEliminarElemento
        Relacion = Nothing
    End Sub
    Private Sub _TablaSeleccionada_AntesDeEliminarElemento(ByVal Elemento As BI.Core.ClaseBase, ByVal args As BI.Core.SydadexAntesEventArgs) Handles _TablaSeleccionada.AntesDeEliminarElemento
        TablaSeleccionada = Nothing
    End Sub

    Private Sub Relaciones_RelacionesCambiadasEvent() Handles Relaciones.RelacionesCambiadasEvent
        ' Re-assigning each property to itself re-runs its setter, refreshing the WHERE text and
        ' the grey field shading after relations change.
        Relacion = Relacion
        TablaSeleccionada = TablaSeleccionada
        AgregarNodosRaiz()
    End Sub

    Private Sub tvTablasRelacionadas_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tvTablasRelacionadas.DragOver
        e.Effect = DragDropEffects.None

        ' Only the first format offered by the data object is read.
        Dim s As String = e.Data.GetFormats(True).GetValue(0)
        Dim obj As Object = e.Data.GetData(s)
        If TypeOf obj Is BI.Catalogos.Tabla Then
            Dim p As Point = Me.tvTablasRelacionadas.PointToClient(New Point(e.X, e.Y))
            Dim n As NodoTablaRelacionada = Me.tvTablasRelacionadas.GetNodeAt(p)
            If n IsNot Nothing AndAlso n.Tabla IsNot Nothing Then
                Dim t As BI.Catalogos.Tabla = obj
                ' The node under the cursor is selected as feedback, which also fires AfterSelect
                ' and changes the current selection.
                Me.tvTablasRelacionadas.SelectedNode = n
                ' Copy is allowed only when SePuedeLlegarA returns false for the node's table, the
                ' same test DragDrop applies before creating the relation.
                If Not t.SePuedeLlegarA(n.Tabla) Then
                    e.Effect = DragDropEffects.Copy
                End If
            End If
        ElseIf TypeOf obj Is TablaReal Then
            ' A TablaReal is accepted anywhere, including empty space.
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    Private Sub tvTablasRelacionadas_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tvTablasRelacionadas.DragDrop
        Dim p As Point = Me.tvTablasRelacionadas.PointToClient(New Point(e.X, e.Y))
        Dim y As NodoTablaRelacionada = Me.tvTablasRelacionadas.GetNodeAt(p)

        Dim s As String = e.Data.GetFormats(True).GetValue(0)
        Dim obj As Object = e.Data.GetData(s)

        If TypeOf obj Is BI.Catalogos.Tabla Then
            Dim t1 As BI.Catalogos.Tabla = obj
            If y IsNot Nothing AndAlso y.Tabla IsNot Nothing AndAlso Not t1.SePuedeLlegarA(y.Tabla) Then
                ' The node's table is the origin and the dropped table the destination. If the
                ' properties dialog returns False, the new relation is deleted.
                Dim r As BI.Catalogos.Relacion = Catalogo.Relaciones.NuevaRelacion(y.Tabla, t1)
                If Not r.UI.AbrirPropiedades Then r.EliminaElemento()
            End If
        ElseIf TypeOf obj Is TablaReal Then
            ' Importing turns the TablaReal into a catalog table; Nothing means no table was
            ' produced and nothing else happens.
            Dim t1 As BI.Catalogos.Tabla = CType(CType(obj, TablaReal).UI, Sydadex.UI.Catalogos.UITablaReal).Importar
            If t1 IsNot Nothing Then
                If y Is Nothing Then
                    ' Dropped on empty space, the imported table is offered as a root with no
                    ' relation.
                    Me.AgregarNodosRaiz()
                Else
                    Dim t2 As BI.Catalogos.Tabla = y.Tabla
                    Dim r As BI.Catalogos.Relacion = Catalogo.Relaciones.NuevaRelacion(t2, t1)
                    If Not r.UI.AbrirPropiedades Then
                        r.EliminaElemento()
                        ' Cancelling the dialog removes both the relation and the freshly imported
                        ' table, leaving the catalog as it was.
                        t1.EliminaElemento()
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub tvTablasRelacionadas_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles tvTablasRelacionadas.ItemDrag
        Dim n As NodoTablaRelacionada = e.Item
        If n IsNot Nothing AndAlso n.Tabla IsNot Nothing Then
            ' The node's table becomes the drag payload, so DragOver and DragDrop handle it
            ' through their Tabla branch.
            DoDragDrop(n.Tabla, DragDropEffects.Copy Or DragDropEffects.Move)
        End If
    End Sub

    Private Sub Tablas_NuevoHijo() Handles Tablas.NuevoHijo
        Me.AgregarNodosRaiz()
    End Sub

#Disable Warning IDE1006 ' Estilos de nombres
    Public Function Titulo() As String Implements ucIHoja.Titulo
#Enable Warning IDE1006 ' Estilos de nombres
        Return KryptonHeader1.Values.Heading
    End Function

#Disable Warning IDE1006 ' Estilos de nombres
    Friend Function TipoHoja() As TipoHojaCatalogo
#Enable Warning IDE1006 ' Estilos de nombres
        Return TipoHojaCatalogo.Jerarquia
    End Function
    ''' <summary>
    ''' Implements the interface member by delegating to the Friend TipoHoja.
    ''' </summary>
    Private Function TipoHoja1() As TipoHojaCatalogo Implements ucIHoja.TipoHoja
        Return TipoHoja()
    End Function
End Class

End Namespace
