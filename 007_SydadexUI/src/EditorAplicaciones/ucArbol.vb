' Shows a query's result rows as a tree: each non-pivoted dimension becomes one level, and
' adjacent rows that share a value at a level share that level's node. Actualizar must run first.
' It stores the query and builds the nodes, and each node keeps a SQL equality for its value.
' ClausulaWhere then turns the selected node's path into filters. Copiar exports the stored query
' as tab-separated text. Mouse, paint and drag events of the TreeView are re-raised through the
' IControlPanelBase events for the hosting panel.
Namespace EditorAplicaciones
Friend Class ucArbol
    Inherits System.Windows.Forms.UserControl
    Implements IControlPanelBase


#Region "Codigo de propiedades"
    ' Campos
    Private PanelBase As Sydadex.BI.Aplicaciones.Panel
    ''' <summary>
    ''' Set by Actualizar and read by Copiar, so Copiar depends on Actualizar having run.
    ''' </summary>
    Private Query As Sydadex.BI.Consultas.TareaQuery
    ' Eventos


#Region "Eventos que se vinculan"

    Public Event SeleccionCambiada As IControlPanelBase.SeleccionCambiadaEventHandler Implements IControlPanelBase.SeleccionCambiada
    Public FilasSeleccionadas As ArrayList = New ArrayList
    Private PrimeraDimension As Sydadex.BI.Consultas.ObjetoConsulta
    Private PrimerIndicador As Sydadex.BI.Consultas.ObjetoConsulta

#End Region

    ''' <summary>
    ''' Walks from the selected node up to its root, adding one filter per level, so the deepest
    ''' level comes first. With "Madrid" selected under "Spain", the list is [Madrid's filter,
    ''' Spain's filter]. With no selection, the list is empty.
    ''' </summary>
    Public ReadOnly Property ClausulaWhere(ByVal deps As IEnumerable(Of Sydadex.BI.Aplicaciones.Dependencia)) As IEnumerable(Of Sydadex.BI.Consultas.FiltroEntrada)
        Get
            ' The cast holds because Actualizar only adds NodoArbol nodes.
            Dim Nodo As NodoArbol = CType(TreeView1.SelectedNode, NodoArbol)
            Dim Filtros As New List(Of Sydadex.BI.Consultas.FiltroEntrada)
            Do While Nodo IsNot Nothing
                Filtros.Add(New Sydadex.BI.Consultas.FiltroEntrada(Nodo.Objeto, Nodo.SQL))
                Nodo = CType(Nodo.Parent, NodoArbol)
            Loop
            Return Filtros
        End Get
    End Property

#Region "Eventos que se reenvian"
    Public Event Pintando As IControlPanelBase.PintandoEventHandler Implements IControlPanelBase.Pintando
    Public Event DragOverDependencia As IControlPanelBase.DragOverDependenciaEventHandler Implements IControlPanelBase.DragOverDependencia
    Public Event BeginDragDependencia As IControlPanelBase.BeginDragDependenciaEventHandler Implements IControlPanelBase.BeginDragDependencia
    Public Event DropDependencia As IControlPanelBase.DropDependenciaEventHandler Implements IControlPanelBase.DropDependencia
    Public Event EstructuraCambiada As IControlPanelBase.EstructuraCambiadaEventHandler Implements IControlPanelBase.EstructuraCambiada

    Public Sub New(ByVal pb As Sydadex.BI.Aplicaciones.Panel)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        PanelBase = pb
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Rebuilds the tree from scratch for the given query.
    ''' </summary>
    Public Sub Actualizar(ByVal q As Sydadex.BI.Consultas.TareaQuery) Implements IControlPanelBase.Actualizar

        Query = q
        TreeView1.HideSelection = False

        FilasSeleccionadas = New ArrayList

        TreeView1.Nodes.Clear()
        ' The new ImageList is assigned before the old one is disposed, so the tree never points
        ' at a disposed list.
        Dim ListaAnterior As ImageList = TreeView1.ImageList
        TreeView1.ImageList = New ImageList()
        If ListaAnterior IsNot Nothing Then ListaAnterior.Dispose()
        TreeView1.ImageList.Images.Add(Sydadex.UI.Analysis.recAplicacion.Generico16)
        TreeView1.ImageIndex = 0
        TreeView1.SelectedImageIndex = 0
        TreeView1.Nodes.Clear()
        FilasSeleccionadas.Clear()

        ' Holds the current node per level, starting at level 1. The upper bound Count+1 leaves
        ' room for clearing nivel+1 at the deepest level. For example, three objects give indices
        ' 0 to 4.
        Dim NodosPadres(q.ObjetosConsulta.Count + 1) As System.Windows.Forms.TreeNode

        Dim Fila As DataRowView
        ' Rows are grouped only against the previous row. Equal values that are not adjacent in
        ' the view produce separate sibling nodes.
        For Each Fila In q.DataTable.DefaultView 'Recorremos todas las filas de la tabla
            Dim nivel As Integer = 0
            For Each objquery As Sydadex.BI.Consultas.ObjetoConsulta In q.ObjetosConsulta
                ' Only non-pivoted dimensions make levels; indicators and pivoted columns are
                ' skipped.
                If objquery.TipoObjeto = Sydadex.BI.Catalogos.TiposObjetos.ObjetoDimension And Not objquery.Pivotar Then
                    nivel = nivel + 1

                    Dim valor As String = ""

                    ' A null value is shown as empty text.
                    If Not Fila.Row.IsNull(objquery.CampoAlias) Then
                        valor = CStr(Fila.Item(objquery.CampoAlias()))
                    End If
                    Dim crearNuevoNodo As Boolean = False
                    ' A node is created when the level has none yet or when its text differs from
                    ' this row's value. For rows (A,X) then (B,X), level 1 gets a new node B and
                    ' level 2 is cleared, so a new X is created under B.
                    If NodosPadres(nivel) Is Nothing Then
                        crearNuevoNodo = True
                    Else

                        If NodosPadres(nivel).Text <> valor Then
                            crearNuevoNodo = True
                        End If
                    End If
                    If crearNuevoNodo = True Then
                        ' The filter uses the raw field value formatted by the catalog, not the
                        ' display text.
                        Dim consulta As String = objquery.Objeto.ClausulaSelect & "=" & objquery.Catalogo.ExpresionSQL(Fila.Item(objquery.CampoAlias()), objquery.TipoDato)
                        Dim NuevoNodo As New NodoArbol(valor, consulta, objquery.Objeto)
                        NodosPadres(nivel) = NuevoNodo
                        ' Clearing the next level forces every deeper level to be recreated for
                        ' this row.
                        NodosPadres(nivel + 1) = Nothing
                        If nivel = 1 Then
                            TreeView1.Nodes.Add(NuevoNodo)
                        Else
                            NodosPadres(nivel - 1).Nodes.Add(NuevoNodo)
                        End If

                    End If
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Unlike the tree, every query object is exported, including indicators and pivoted columns.
    ''' </summary>
    Public Sub Copiar() Implements IControlPanelBase.Copiar
        Dim Texto As String = ""
        For Each o As Sydadex.BI.Consultas.ObjetoConsulta In Query.ObjetosConsulta
            Texto = Texto & o.Nombre & vbTab
        Next
        ' Trim removes the trailing separator before the line break.
        Texto = Texto.Trim(vbTab) & vbCrLf
        Dim Fila As DataRowView
        For Each Fila In Query.DataTable.DefaultView
            For Each o As Sydadex.BI.Consultas.ObjetoConsulta In Query.ObjetosConsulta
                Texto = Texto & Fila.Item(o.CampoAlias) & vbTab
            Next
            Texto = Texto.Trim(vbTab) & vbCrLf
        Next
        ' Passing True keeps the text on the clipboard after the application exits.
        Clipboard.SetDataObject(Texto, True)
    End Sub

    ''' <summary>
    ''' Tree node that also carries the catalog object and SQL equality that ClausulaWhere reads
    ''' back.
    ''' </summary>
    Public Class NodoArbol
        Inherits TreeNode

        Public Property Objeto() As Sydadex.BI.Catalogos.Objeto

        Public Property SQL() As String

        Public Sub New(ByVal nombre As String, ByVal miSql As String, ByVal miObjeto As Sydadex.BI.Catalogos.Objeto)
            MyBase.New(nombre)
            SQL = miSql
            Objeto = miObjeto
        End Sub
    End Class

  
    ''' <summary>
    ''' A dependency drag starts only while the report is showing dependencies.
    ''' </summary>
    Private Sub TreeView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TreeView1.MouseDown
        If PanelBase.Informe.VerDependencias Then
            RaiseEvent BeginDragDependencia(sender, e)
        End If
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        ' Listeners receive this control and can read ClausulaWhere for the new selection.
        RaiseEvent SeleccionCambiada(Me)
    End Sub

    Private Sub TreeView1_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseClick


    End Sub


    Public Sub App_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TreeView1.Paint
        RaiseEvent Pintando(Me)
    End Sub


    Private Sub App_DragOver(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TreeView1.DragOver
        ' Only drags carrying a Dependencia are forwarded; other drags are ignored here.
        If (e.Data.GetDataPresent(GetType(Sydadex.BI.Aplicaciones.Dependencia))) Then
            RaiseEvent DragOverDependencia(Me, e)
        End If
    End Sub

    Private Sub App_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TreeView1.DragDrop
        If (e.Data.GetDataPresent(GetType(Sydadex.BI.Aplicaciones.Dependencia))) Then
            RaiseEvent DropDependencia(Me, e)
        End If
    End Sub

#End Region


    Public ReadOnly Property ControlVinculable() As Control Implements IControlPanelBase.ControlVinculable
        Get
            ' The inner TreeView, not the user control, is the control other components bind to.
            Return Me.TreeView1
        End Get
    End Property

    Public Event ErrorInesperado As IControlPanelBase.ErrorInesperadoEventHandler Implements IControlPanelBase.ErrorInesperado
#End Region
End Class
End Namespace
