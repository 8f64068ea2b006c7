' Edits a query by dragging and double-clicking items between a catalog tree and the query's own
' views: a list of selected query objects, a list of orderings and a tree of filters. On Load,
' these views are wired to the query's collections, and Load runs once thanks to the cargado flag.
' SeleccionarCatalogo binds all four views, or clears them when given Nothing, and forces Load
' first if it has not run yet. Dropping a query object, filter or ordering back onto the catalog
' tree removes it from the query. A button builds a query task and shows its SQL in a viewer form.
Imports Sydadex.BI.Consultas
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun
Imports Sydadex.UI.Controles
Imports Sydadex.BI.Acceso
Imports Sydadex.BI.Catalogos
Imports ComponentFactory.Krypton.Toolkit
Namespace Consultas
<attBingoForm(TiposBase.Consulta, "Propiedades de consulta", "Defina esta consulta arrastrando las dimensiones e indicadores desde el catálogo a los paneles de columnas, filtros y ordenaciones.", FormBorderStyle.Sizable, MsgBoxStyle.OkOnly)>
Friend Class FrmConsulta
    Inherits UserControl
    Implements IBingoForm

    ''' <summary>
    ''' consulta asociada a esta ventana.
    ''' </summary>
    Private WithEvents Consulta As Consulta


    Private tvFiltros As New BingoTreeView(TiposBase.Filtro_consulta)
    Private WithEvents tvObjetos As New BingoTreeView(TiposBase.Objeto)

    ''' <summary>
    ''' Control {BingoListBox} que muestra los objetos consulta que se mostrarán en la consulta, en el orden que se van a indicar.
    ''' Los objetos podran estar en cabeceras, pie o cuerpo, en modo detalle.
    ''' </summary>
    Private BingoListBoxObjetosConsulta As BingoListBox
    Private BingoListBoxOrdenacion As BingoListBox

    Sub New(ByVal miConsulta As Consulta)


        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Only the query reference is stored here; the views are bound to its collections later,
        ' during Load.
        Me.Consulta = miConsulta
        Me.BingoListBoxOrdenacion = New BingoListBox(KryptonListBoxOrdenacion)


    End Sub

    ''' <summary>
    ''' Determina si el control ha sido inicializado.
    ''' </summary>
    Dim cargado As Boolean = False

    Private Sub frmConsulta_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' SeleccionarCatalogo can call this handler directly before the control is shown, so the
        ' real Load event must not recreate the list wrappers, re-add the trees or attach the drag
        ' handlers a second time.
        If cargado Then Return
        cargado = True

        'Cargamos el control 

        Me.BingoListBoxObjetosConsulta = New BingoListBox(KryptonListBoxObjetosConsulta)
        Me.BingoListBoxOrdenacion = New BingoListBox(KryptonListBoxOrdenacion)

        Me.BingoListBoxObjetosConsulta.ElementoPadre = Consulta.ObjetosConsulta
        Me.BingoListBoxOrdenacion.ElementoPadre = Me.Consulta.OrdenacionesConsulta
        Me.BingoListBoxObjetosConsulta.PermitirDrop = True
        Me.BingoListBoxOrdenacion.PermitirDrop = True
        Me.BingoListBoxObjetosConsulta.PermitirReordenar = True
        Me.BingoListBoxOrdenacion.PermitirReordenar = True

        Me.panelFiltros.Panel.Controls.Add(tvFiltros)
        Me.panelCatalogo.Panel.Controls.Add(tvObjetos)
        tvFiltros.Dock = DockStyle.Fill
        tvObjetos.Dock = DockStyle.Fill

        ' cargado is already True at this point, so SeleccionarCatalogo does not re-enter Load.
        SeleccionarCatalogo(Me.Consulta.Catalogo)

        ' The catalog tree doubles as a drop target, and dropping onto it removes the dragged item
        ' from the query.
        AddHandler Me.tvObjetos.DragOver, AddressOf PanelCatalogo_DragOver
        AddHandler Me.tvObjetos.DragDrop, AddressOf PanelCatalogo_DragDrop

        Me.tvFiltros.AllowDrop = True
    End Sub

    Public Sub SeleccionarCatalogo(u As Sydadex.BI.Catalogos.Catalogo)
        ' The list box wrappers stay Nothing until Load creates them, so a call made before Load
        ' would otherwise fail on them.
        If Not cargado Then frmConsulta_Load(Nothing, EventArgs.Empty)


        If u IsNot Nothing Then

            Me.tvObjetos.ElementoPadre = Me.Consulta.Catalogo.Objetos

            Me.tvFiltros.ElementoPadre = Me.Consulta.FiltrosConsulta


            Me.BingoListBoxObjetosConsulta.ElementoPadre = Me.Consulta.ObjetosConsulta
            Me.BingoListBoxOrdenacion.ElementoPadre = Me.Consulta.OrdenacionesConsulta

            Me.tvFiltros.ExpandAll()

        Else
            ' With no catalog, every view is unbound so none shows stale items.
            Me.tvObjetos.ElementoPadre = Nothing
            Me.tvFiltros.ElementoPadre = Nothing

            Me.BingoListBoxObjetosConsulta.ElementoPadre = Nothing
            Me.BingoListBoxOrdenacion.ElementoPadre = Nothing

        End If


    End Sub

    ''' <summary>
    ''' Shared by Aceptar and Cancelar, so both exits release the two tree references.
    ''' </summary>
    Sub AntesSalir()
        tvFiltros = Nothing
        tvObjetos = Nothing
    End Sub

    ''' <summary>
    ''' Always returns True, so accepting is never blocked here; changes were already made on the
    ''' query's collections as the user edited.
    ''' </summary>
    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar
        AntesSalir()

        Return True
    End Function

    Public Sub Cancelar() Implements IBingoForm.Cancelar

        AntesSalir()

    End Sub

    Private Sub PanelCatalogo_DragOver(sender As Object, e As DragEventArgs)
        ' Only these three payload types get a Move effect, and any other data, such as a catalog
        ' object, gets None.
        If e.Data.GetDataPresent(GetType(ObjetoConsulta)) Then e.Effect = DragDropEffects.Move : Return
        If e.Data.GetDataPresent(GetType(FiltroConsulta)) Then e.Effect = DragDropEffects.Move : Return
        If e.Data.GetDataPresent(GetType(OrdenacionConsulta)) Then e.Effect = DragDropEffects.Move : Return

        e.Effect = DragDropEffects.None
    End Sub

    Private Sub PanelCatalogo_DragDrop(sender As Object, e As DragEventArgs)

        If e.Data.GetDataPresent(GetType(Sydadex.BI.Consultas.ObjetoConsulta)) Then
            Dim obj As ObjetoConsulta = CType(e.Data.GetData(GetType(Sydadex.BI.Consultas.ObjetoConsulta)), ObjetoConsulta)
            ' The dragged element removes itself from the query; the catalog tree itself is not
            ' changed.
            obj.EliminaElemento()

        ElseIf e.Data.GetDataPresent(GetType(FiltroConsulta)) Then
            Dim obj As FiltroConsulta = CType(e.Data.GetData(GetType(FiltroConsulta)), FiltroConsulta)
            obj.EliminaElemento()

        ElseIf e.Data.GetDataPresent(GetType(OrdenacionConsulta)) Then
            Dim obj As OrdenacionConsulta = CType(e.Data.GetData(GetType(OrdenacionConsulta)), OrdenacionConsulta)
            obj.EliminaElemento()

        End If
    End Sub


    Private Sub tvObjetos_DobleClicEvent(sender As Object, e As BI.Core.SydadexBaseEventArgs) Handles tvObjetos.DobleClicEvent
        Dim obj As BI.Core.ClaseBase = e.Elemento
        'Coje el elemento y lo mete en objetos o filtros dependiendo de donde proceda
        If obj IsNot Nothing AndAlso obj.Tipo = TiposBase.Objeto AndAlso Not obj.EsCarpeta Then
            Dim causa As Sydadex.BI.Catalogos.Objeto = CType(obj, Sydadex.BI.Catalogos.Objeto)
            ' EsFiltro chooses the target: a filter object goes to the query's filters, and any
            ' other object goes to its displayed objects.
            If causa.EsFiltro Then
                Consulta.FiltrosConsulta.ElementoDrop(causa)
            Else
                Consulta.ObjetosConsulta.ElementoDrop(causa)

            End If

        End If
    End Sub


    Private Sub btnVerSql_Click(sender As System.Object, e As System.EventArgs) Handles btnVerSql.Click

        ' A new query task is built on each click, so the SQL shown reflects the query as it
        ' stands now; Using disposes the viewer once Abrir returns.
        Dim tareaQuery As Sydadex.BI.Consultas.TareaQuery = Consulta.NuevaTareaQuery
        Using f As New FrmVerSql(tareaQuery)
            Comun.FrmBasico.Abrir(f, Me.Consulta)
        End Using

    End Sub

End Class
End Namespace
