' A menu strip in a query panel that shows the state of the main query's filters. It holds a
' filter button that opens a context menu of filter actions, one item for each exploration (drill)
' filter, and an undo button that removes the latest drill. Actualizar rebuilds every item from
' the main query and its objects' filter collections, so it has to run again after filters change.
' The button's nested menu classes fill their submenus only when they open, and act on the filter
' that is clicked. After acting, they hide the context menu and notify the panel through
' EstructuraCambiada.
Imports System.Diagnostics.CodeAnalysis
Imports System.Runtime.InteropServices
Imports Sydadex.BI.Core
Imports Sydadex.BI.Informes
Imports Sydadex.BI.Objetos
Imports Sydadex.UI.Comun
Imports Sydadex.UI.Analysis
Imports Sydadex.BI.Consultas
Imports Sydadex.BI.Repositorio
Imports System.Text
Imports Sydadex.Framework.General

Namespace EditorAplicaciones
Friend Class ucToolStripFiltros
    Inherits MenuStrip
    Friend ucPanelBase As ucPanelBase
    ''' <summary>
    ''' Created once and re-added on each refresh. Items.Clear only detaches it, so the WithEvents
    ''' Click handler stays wired.
    ''' </summary>
    Private WithEvents btnUndo As New ToolStripButton()
    Private _ToolTipText As String
    ''' <summary>
    ''' Built once in the constructor from the main query's filter collection. Each refresh puts it
    ''' back as the first item.
    ''' </summary>
    Private ucButton As ucToolFiltrosButton

    Public Property ToolTipText As String
        Get
            Return _ToolTipText
        End Get
        Set(value As String)
            _ToolTipText = value
        End Set
    End Property

    Public Sub New(ByVal pb As ucPanelBase)
        ucPanelBase = pb
        btnUndo.Alignment = ToolStripItemAlignment.Right
        btnUndo.Image = Graficos.IcoToBitmap(recAplicacion.IcoDrillup, 16)
        ' The panel's ConsultaPrincipal must already exist here, because the button binds to its
        ' FiltrosConsulta.
        ucButton = New ucToolFiltrosButton(Me, ucPanelBase.PanelBase.ConsultaPrincipal.FiltrosConsulta)
        ShowItemToolTips = True
    End Sub
    ''' <summary>
    ''' Rebuilds the strip from scratch and decides whether the strip, the filter button and the
    ''' undo button are visible.
    ''' </summary>
    Public Sub Actualizar()
        CanOverflow = True
        Items.Clear()
        Items.Add(ucButton)
        Dim hayAlgunFiltro As Boolean
        ' The main query's collection comes first, then one collection per query object, so drill
        ' items from the main query appear before those of its objects.
        Dim listaFiltros As New List(Of FiltrosConsultas)
        Dim consulta As Consulta = ucPanelBase.PanelBase.ConsultaPrincipal()
        listaFiltros.Add(consulta.FiltrosConsulta)
        For Each o As ObjetoConsulta In consulta.ObjetosConsulta
            listaFiltros.Add(o.FiltrosConsulta())
        Next
        ' Only direct children of the main query's filters count here: active, non-exploration
        ' ones. Object filters never make the filter button show, but a post-query filter does.
        Dim hayFiltros As Boolean = consulta.FiltrosConsulta.Hijos.Select(Function(f) DirectCast(f, FiltroConsulta)).Where(Function(f) Not f.FiltroExploracion And f.Activo).Count <> 0
        hayFiltros = hayFiltros Or consulta.TieneFiltroPostconsulta
        For Each filtros As FiltrosConsultas In listaFiltros
            For Each filtro As FiltroConsulta In filtros.SubFiltrosConsultas
                ' Exploration filters from every collected set each get their own strip item.
                If filtro.FiltroExploracion Then
                    hayAlgunFiltro = True


                    Dim uctoolfiltroexpl As New ucToolFiltroExploracion(Me, filtro)
                    Items.Add(uctoolfiltroexpl)


                End If
            Next
        Next
        ' Undo is offered only while some drill item is shown and UltimoDrill finds a filter that
        ' can be undone. Its checked state is reset on each rebuild.
        If hayAlgunFiltro Then
            ucPanelBase.ControlPanelBase.BringToFront()
            btnUndo.Visible = False
            If UltimoDrill() IsNot Nothing Then Items.Add(btnUndo)
            btnUndo.Visible = True
            btnUndo.Checked = False
        End If
        ' Example: one active ordinary filter with OcultarIconoFiltros set and no drills gives
        ' mostrarPorFiltros False and hayAlgunFiltro False, so the whole strip hides. Adding one
        ' drill keeps the strip visible with only the drill item.
        Dim mostrarPorFiltros As Boolean = hayFiltros And Not ucPanelBase.PanelBase.OcultarIconoFiltros
        ucButton.Visible = mostrarPorFiltros
        Visible = hayAlgunFiltro Or mostrarPorFiltros
        If hayFiltros Then ucButton.ActualizarTooltip()
    End Sub
    ''' <summary>
    ''' Scans the main query's filters in order and keeps the last one that qualifies, so a later
    ''' match replaces an earlier one. It returns Nothing when none qualify. To qualify, a filter
    ''' must be an exploration filter with an undo object that is not deleted and belongs to the
    ''' main query.
    ''' </summary>
    Public Function UltimoDrill() As FiltroConsulta
        Dim ultimoFiltro As FiltroConsulta = Nothing
        For Each filtro As FiltroConsulta In ucPanelBase.PanelBase.ConsultaPrincipal.FiltrosConsulta.SubFiltrosConsultas
            If filtro.FiltroExploracion And filtro.UndoObjetoConsulta IsNot Nothing AndAlso Not filtro.UndoObjetoConsulta.HaSidoBorrado AndAlso filtro.UndoObjetoConsulta.Consulta Is ucPanelBase.PanelBase.ConsultaPrincipal Then ultimoFiltro = filtro
        Next
        Return ultimoFiltro
    End Function
    Private Sub btnUndo_Click(sender As Object, e As EventArgs) Handles btnUndo.Click
        Dim drill = UltimoDrill()
        If drill IsNot Nothing Then
            ' ArrastrarFiltro is read before EliminaElemento removes the filter, so the flag is
            ' captured while the filter is still in place.
            Dim filtroDrillLib As Boolean = drill.ArrastrarFiltro
            ' Restores the undo object to the object that was filtered, then drops the drill
            ' filter.
            drill.UndoObjetoConsulta.Objeto = drill.ObjetoFiltrado
            drill.EliminaElemento()
            ' Marks the query as stale, and its children too when the flag was set.
            ' ActualizarQueriesPendientes then refreshes whatever is stale.
            ucPanelBase.DesactualizarQuery()
            If filtroDrillLib Then
                ucPanelBase.DesactualizarHijos()
            End If
            ucPanelBase.ucInforme.ActualizarQueriesPendientes()
        End If
    End Sub

 
End Class
''' <summary>
''' Filter button of the strip. A left click or a right mouse-up shows the AutoAcciones context menu
''' built from the Accion-tagged methods below, ordered by their numbers.
''' </summary>
<AttMetaClase(TiposBase.ucBotonFiltrosPanel)>
Friend Class ucToolFiltrosButton
    Inherits ToolStripButton
    Private Filtros As Sydadex.BI.Consultas.FiltrosConsultas
    Private Acciones As AutoAcciones
    Private ToolStrip As ucToolStripFiltros
    Private ucPanelBase As ucPanelBase
    ''' <summary>
    ''' These helpers are inert until the constructor assigns each one its parent menu item.
    ''' </summary>
    Private menuPropiedades As New mnuPropiedadesFiltros(Me)
    Private menuEliminar As New mnuEliminarFiltros(Me)
    Private menuMostrar As New mnuMostrarFiltros(Me)
    Private menuAgregarFiltro As mnuAgregarFiltro

    Public Sub New(ByVal miToolStrip As ucToolStripFiltros, ByVal fs As Sydadex.BI.Consultas.FiltrosConsultas)
        Filtros = fs
        ToolStrip = miToolStrip
        ucPanelBase = ToolStrip.ucPanelBase
        Acciones = New AutoAcciones(Me, fs)
        Image = Repo.IcoFiltro16
        DisplayStyle = ToolStripItemDisplayStyle.Image

		Acciones.EstablecerIcono16(AddressOf AdministrarFiltros, Repo.IcoFiltro16)
        menuAgregarFiltro = New mnuAgregarFiltro(ucPanelBase, False)
        ' Acciones.Item returns the action built for each method. Context menu items carry that
        ' action in Tag, so matching Tag gives each dynamic submenu its parent item. An unmatched
        ' action leaves Padre as Nothing, and that submenu is never filled.
        Dim acPropiedes = Acciones.Item(AddressOf PropiedadesFiltros)
        Dim acMostrar = Acciones.Item(AddressOf MostrarFiltros)
        Dim acEliminar = Acciones.Item(AddressOf EliminarFiltros)
        Dim acAgregar = Acciones.Item(AddressOf AgregarFiltro)
        For Each o As ToolStripItem In Acciones.ContextMenuStrip.Items
            If o.Tag Is acPropiedes Then menuPropiedades.Padre = DirectCast(o, ToolStripMenuItem)
            If o.Tag Is acMostrar Then menuMostrar.Padre = DirectCast(o, ToolStripMenuItem)
            If o.Tag Is acEliminar Then menuEliminar.Padre = DirectCast(o, ToolStripMenuItem)
            If o.Tag Is acAgregar Then menuAgregarFiltro.Padre = DirectCast(o, ToolStripMenuItem)
        Next
    End Sub

    ''' <summary>
    ''' The tooltip holds the filters' full name, if it is not empty, followed by the readable
    ''' post-query formula when there is one. With neither, the tooltip is empty.
    ''' </summary>
    Public Sub ActualizarTooltip()
        Dim sb As New StringBuilder()
        Dim nombre = Filtros.NombreCompleto()
        If nombre <> "" Then
            sb.AppendLine(nombre)
        End If
        If Filtros.ConsultaPadre.TieneFiltroPostconsulta Then sb.AppendLine(Filtros.ConsultaPadre.FormulaPostconsultaHumana)
        ToolTipText = sb.ToString
    End Sub

    Private Sub ucBotonFiltrosPanel_Click(sender As Object, e As EventArgs) Handles Me.Click
        Acciones.ContextMenuStrip.Show(Cursor.Position)
    End Sub
    <Accion("Administrador de filtros", 1)>
    Sub AdministrarFiltros()
        ' Opens the filter manager for the whole collection, then tells the panel its structure
        ' changed.
        Filtros.UI.AbrirPropiedades()
        ucPanelBase.EstructuraCambiada(Me)
    End Sub
    ''' <summary>
    ''' These bodies are empty. Their menu entries serve only as parents for the submenus that the
    ''' mnu classes fill.
    ''' </summary>
    <Accion("Agregar filtro", 2)>
    Sub AgregarFiltro()
    End Sub
    <Accion("Propiedades filtros", 3)>
    Sub PropiedadesFiltros()
    End Sub
    <Accion("Mostrar/ocultar filtros", 4)>
    Sub MostrarFiltros()
    End Sub
    <Accion("Eliminar filtros", 5)>
    Sub EliminarFiltros()
    End Sub

    Private Sub ucBotonFiltrosPanel_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        If e.Button = MouseButtons.Right Then
            Acciones.ContextMenuStrip.Show(Cursor.Position)
        End If
    End Sub
    ''' <summary>
    ''' Base for the submenus that list the main query's filters. Subclasses choose what to load and
    ''' what happens when a filter is picked.
    ''' </summary>
    Public MustInherit Class mnuDinamicoFiltro
        Private uc As ucToolFiltrosButton

        Public MustOverride Sub CargarSubmenus()

        Public Sub New(ByVal u As ucToolFiltrosButton)
            uc = u
        End Sub
        Public Function ucPanelBase() As ucPanelBase
            If uc IsNot Nothing Then Return uc.ucPanelBase
            Return Nothing
        End Function
        Public Function Consulta() As Consulta
            Return uc.ucPanelBase.PanelBase.ConsultaPrincipal
        End Function
        Protected WithEvents mnuPadre As ToolStripMenuItem
        ''' <summary>
        ''' The setter replaces the dropdown with a "?" placeholder so the item shows as a submenu
        ''' and raises DropDownOpening. A Nothing value throws here.
        ''' </summary>
        Public Property Padre As ToolStripMenuItem
            Get
                Return mnuPadre
            End Get
            Set(value As ToolStripMenuItem)
                mnuPadre = value
                mnuPadre.DropDownItems.Clear()
                mnuPadre.DropDownItems.Add("?")
            End Set
        End Property
        ''' <summary>
        ''' The list is rebuilt on every opening, so it reflects the filters as they are now.
        ''' </summary>
        Private Sub mnuPadre_DropDownOpening(sender As Object, e As EventArgs) Handles mnuPadre.DropDownOpening
            mnuPadre.DropDownItems.Clear()
            CargarSubmenus()
        End Sub
        Private Sub HideContextMenu()
            If uc IsNot Nothing Then uc.Acciones.ContextMenuStrip.Hide()
        End Sub
        ''' <summary>
        ''' Hides the context menu, then notifies the panel that the structure changed.
        ''' </summary>
        Protected Sub ActualizarEstructura()
            HideContextMenu()
            If ucPanelBase() IsNot Nothing Then ucPanelBase.EstructuraCambiada(Me)
        End Sub
        Protected Overridable Sub FiltroSeleccionado(ByVal f As FiltroConsulta)
        End Sub
        ''' <summary>
        ''' Adds one entry for each filter of the main query, with nested filters as sub-entries
        ''' through MenuItemDe.
        ''' </summary>
        Protected Sub CargarFiltros()
            If Consulta() IsNot Nothing Then
                With Consulta.FiltrosConsulta
                    For Each f In .SubFiltrosConsultas
                        mnuPadre.DropDownItems.Add(MenuItemDe(f, AddressOf Filtro_Click))
                    Next
                End With
            End If

        End Sub
        ''' <summary>
        ''' Recursive. Every level shares the same handler, and Tag stores the filter so
        ''' Filtro_Click can recover it from the sender.
        ''' </summary>
        Protected Function MenuItemDe(ByVal f As FiltroConsulta, ByVal del As EventHandler) As ToolStripMenuItem
            Dim m As New ToolStripMenuItem(f.Nombre)
            m.Image = f.Ico16
            m.Tag = f
            AddHandler m.Click, del
            For Each fH As FiltroConsulta In f.SubFiltrosConsultas
                m.DropDownItems.Add(MenuItemDe(fH, del))
            Next
            Return m
        End Function
        ''' <summary>
        ''' The tag holds the filter that MenuItemDe stored. The filter is passed to the subclass
        ''' override.
        ''' </summary>
        Protected Sub Filtro_Click(sender As Object, e As EventArgs)
            Dim f As FiltroConsulta
            f = DirectCast(sender, ToolStripMenuItem).Tag
            If f IsNot Nothing Then FiltroSeleccionado(f)
        End Sub
    End Class
    Public Class mnuPropiedadesFiltros
        Inherits mnuDinamicoFiltro
        Public Sub New(ByVal uc As ucToolFiltrosButton)
            MyBase.New(uc)
        End Sub
        Public Overrides Sub CargarSubmenus()
            CargarFiltros()
        End Sub
        Protected Overrides Sub FiltroSeleccionado(f As FiltroConsulta)
            If f IsNot Nothing Then
                f.UI.AbrirPropiedades()
                ActualizarEstructura()
            End If
        End Sub
    End Class
    Public Class mnuEliminarFiltros
        Inherits mnuDinamicoFiltro
        Public Sub New(ByVal uc As ucToolFiltrosButton)
            MyBase.New(uc)
        End Sub
        Private WithEvents mnuEliminarTodos As New ToolStripMenuItem("Eliminar todos")
        Public Overrides Sub CargarSubmenus()
            mnuPadre.DropDownItems.Add(mnuEliminarTodos)
            mnuPadre.DropDownItems.Add(New ToolStripSeparator())
            CargarFiltros()
        End Sub
        ''' <summary>
        ''' Asks for confirmation showing the filter's full name before removing it.
        ''' </summary>
        Protected Overrides Sub FiltroSeleccionado(f As FiltroConsulta)
            Dim sb As StringBuilder
            If f IsNot Nothing Then
                sb = New StringBuilder
                sb.AppendLine("¿Desea eliminar este filtro?")
                sb.AppendLine()
                sb.AppendLine(f.NombreCompleto)
                If Comun.Box.Question(sb.ToString) Then
                    f.EliminaElemento()
                    ActualizarEstructura()
                End If
            End If
        End Sub
        Public Function Filtros() As FiltrosConsultas
            Return Consulta.FiltrosConsulta
        End Function

        ''' <summary>
        ''' Iterates over a copy made with ToArray because EliminaElemento changes Hijos during the
        ''' loop. Exploration filters are kept, and the post-query filter is switched off.
        ''' </summary>
        Public Sub EliminarTodosFiltros() Handles mnuEliminarTodos.Click
            If Comun.Box.Question("¿Desea eliminar todos los filtros de esta consulta?") Then
                For Each f As FiltroConsulta In Filtros.Hijos.ToArray
                    If Not f.FiltroExploracion Then
                        f.EliminaElemento()
                    End If
                Next
                Filtros.ConsultaPadre.TieneFiltroPostconsulta = False
                ActualizarEstructura()
            End If

        End Sub
    End Class
    Public Class mnuMostrarFiltros
        Inherits mnuDinamicoFiltro
        Public Sub New(ByVal uc As ucToolFiltrosButton)
            MyBase.New(uc)
        End Sub
        Public Overrides Sub CargarSubmenus()
            CargarFiltros()
            ' Only the top-level entries get a check mark, which shows whether that filter is an
            ' exploration filter. Every entry added by CargarFiltros is a menu item tagged with
            ' its filter.
            For Each o As ToolStripMenuItem In mnuPadre.DropDownItems
                o.Checked = DirectCast(o.Tag, FiltroConsulta).FiltroExploracion
            Next
        End Sub
        ''' <summary>
        ''' Rejects filters nested inside another filter and folder filters. Otherwise it toggles
        ''' exploration mode, which decides whether Actualizar gives the filter its own strip item.
        ''' </summary>
        Protected Overrides Sub FiltroSeleccionado(f As FiltroConsulta)
            If f IsNot Nothing Then
                If f.Padre.Tipo = TiposBase.ElementoFiltroConsulta Then
                    Box.MensajeExclamativo("Sólo pueden mostrarse los filtros de primer nivel.")
                ElseIf f.EsCarpeta Then
                    Box.MensajeExclamativo("No es posible mostrar este tipo de filtro complejo.")
                Else
                    f.FiltroExploracion = Not f.FiltroExploracion
                    ActualizarEstructura()
                End If
            End If
        End Sub

    End Class
End Class
End Namespace
