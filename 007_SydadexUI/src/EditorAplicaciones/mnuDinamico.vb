' Base for context submenus that list catalog objects, bound to either a grid column or a panel,
' depending on which constructor is used. Assigning Padre puts a "?" placeholder under the parent
' item. Each time the drop-down opens, it is cleared and the subclass's CargarSubmenus fills it,
' for example through CargarCatalogo. Clicks on object items, or a confirmed pick in the selector
' dialog, reach the overridable ObjetoSeleccionado.
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Consultas
Imports Sydadex.BI.Repositorio
Namespace EditorAplicaciones
Friend MustInherit Class mnuDinamico
	Public Property TituloFormularioSeleccionar As String = "Seleccione un objeto."
	Public Sub New(ByVal uc As ucDataGridColumn)
		Me.ucDataGridColumn = uc
	End Sub

	Private ucDataGridColumn As ucDataGridColumn

	Public Sub New(ByVal uc As ucPanelBase)
		Me.ucPanelBase = uc
	End Sub

	Private ucPanelBase As ucPanelBase

	''' <summary>
	''' When bound to a column, this uses the query of the column's query object; otherwise it uses
	''' the panel's main query.
	''' </summary>
	Public Function Consulta() As Consulta
		If Not Me.ucDataGridColumn Is Nothing Then

			Return Me.ucDataGridColumn.ObjetoConsulta.Consulta
		Else
			Return Me.ucPanelBase.PanelBase.ConsultaPrincipal
		End If
	End Function

	Public Function Catalogo() As Catalogo
		Return Consulta.Catalogo
	End Function


	Public MustOverride Sub CargarSubmenus()

	Protected WithEvents mnuPadre As System.Windows.Forms.ToolStripMenuItem

	Public Property Padre As System.Windows.Forms.ToolStripMenuItem
		Get
			Return mnuPadre
		End Get
		Set(ByVal value As System.Windows.Forms.ToolStripMenuItem)
			mnuPadre = value

			mnuPadre.DropDownItems.Clear()
			' The placeholder gives the item a submenu arrow, so DropDownOpening fires and builds
			' the real items there.
			mnuPadre.DropDownItems.Add("?")
		End Set
	End Property

	Protected WithEvents mnuSeleccionar As System.Windows.Forms.ToolStripMenuItem

	Private Sub mnuPadre_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPadre.DropDownOpening
		Me.mnuPadre.DropDownItems.Clear()
		If Me.mnuSeleccionar Is Nothing Then
			' The Seleccionar... item is created on the first opening and reused on later ones.
			Me.mnuSeleccionar = New System.Windows.Forms.ToolStripMenuItem("Seleccionar...")

			Me.mnuSeleccionar.Image = Repo.IcoVista
		End If

		CargarSubmenus()
	End Sub
	''' <summary>
	''' Builds an item for an object and its children recursively. A hidden object drops out
	''' together with its whole subtree. Indicators drop out unless conIndicadores is True, and
	''' folders with no remaining children are pruned. For example, a folder holding only an
	''' indicator yields Nothing when conIndicadores is False.
	''' </summary>
	Private Function MenuItemDe(ByVal o As Objeto, ByVal conIndicadores As Boolean, ByVal del As EventHandler) As System.Windows.Forms.ToolStripMenuItem
		If o.EsIndicador And Not conIndicadores Then Return Nothing

		Dim mi0 As System.Windows.Forms.ToolStripMenuItem
		Dim lmnu As List(Of ToolStripMenuItem) = (From h In o.SubObjetos Let item = MenuItemDe(h, conIndicadores, del) Where Not item Is Nothing Select item).ToList
		If o.EsCarpeta And lmnu.Count = 0 Then
			mi0 = Nothing
		ElseIf o.Oculto Then
			mi0 = Nothing
		Else
			mi0 = New System.Windows.Forms.ToolStripMenuItem(o.Nombre)
			lmnu.ForEach(Sub(i) mi0.DropDownItems.Add(i))
			mi0.Image = o.Ico16ConFondoTransparente
			' Objeto_Click reads the object back from Tag.
			mi0.Tag = o
			' Only leaf objects get the click handler, while folders only open their submenu.
			If Not o.EsCarpeta Then
				AddHandler mi0.Click, del
			End If
		End If
		Return mi0
	End Function

	Private Function DataGrid() As ucDataGrid
		If Not Me.ucDataGridColumn Is Nothing Then
			Return Me.ucDataGridColumn.DataGrid
		End If
		Return Nothing
	End Function

	''' <summary>
	''' Returns Nothing when the menu is bound to a panel.
	''' </summary>
	Protected Function ObjetoConsulta() As ObjetoConsulta
		If Not Me.ucDataGridColumn Is Nothing Then
			Return Me.ucDataGridColumn.ObjetoConsulta
		Else
			Return Nothing
		End If
	End Function

	Protected Sub HideContextMenu()
		If Not ucDataGridColumn Is Nothing Then
			ucDataGridColumn.Acciones.ContextMenuStrip.Hide()
		ElseIf Not Me.ucPanelBase Is Nothing Then
			ucPanelBase.Acciones.ContextMenuStrip.Hide()
		End If
	End Sub
	''' <summary>
	''' When bound to a column, this refreshes the grid structure; otherwise it notifies the panel
	''' and passes this menu.
	''' </summary>
	Protected Sub ActualizarEstructura()
		If Not Me.DataGrid Is Nothing Then
			Me.DataGrid.ActualizarEstructura()
		ElseIf Not Me.ucPanelBase Is Nothing Then
			Me.ucPanelBase.EstructuraCambiada(Me)
		End If
	End Sub

	Private Sub mnuSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSeleccionar.Click
		Dim frm As New Comun.Seleccionador(Sydadex.BI.Core.TiposBase.Objeto)
		frm.FijarTitulos("Seleccionar objeto", Me.TituloFormularioSeleccionar)
		' The selector must return an object, and only a confirmed choice reaches
		' ObjetoSeleccionado.
		frm.AdmitirNulo = False
		If frm.Seleccionar(Me.Catalogo.Objetos) Then
			Me.ObjetoSeleccionado(frm.ElementoSeleccionado)
		End If
	End Sub

	''' <summary>
	''' The default does nothing, so subclasses override it to act on the chosen object.
	''' </summary>
	Protected Overridable Sub ObjetoSeleccionado(ByVal o As Objeto)
	End Sub

	Protected Sub CargarCatalogo()
		CargarCatalogo(True)
	End Sub
	Protected Sub CargarCatalogoSinIndicadores()
		CargarCatalogo(False)
	End Sub

	''' <summary>
	''' Appends items for the top-level objects of the catalog root to the parent menu, and adds
	''' nothing when there is no catalog.
	''' </summary>
	Private Sub CargarCatalogo(ByVal incluirIndicadores As Boolean)
		If Not Me.Catalogo Is Nothing Then
			Dim lmnu As List(Of ToolStripMenuItem) = (From o In Catalogo.Objetos.SubObjetos Let item = MenuItemDe(o, incluirIndicadores, AddressOf Objeto_Click) Where Not item Is Nothing Select item).ToList
			lmnu.ForEach(Sub(i) Me.mnuPadre.DropDownItems.Add(i))
		End If
	End Sub


	Protected Sub Objeto_Click(ByVal sender As Object, ByVal e As EventArgs)
		Dim obj As Objeto = CType(CType(sender, ToolStripMenuItem).Tag, Objeto)
		If Not obj Is Nothing AndAlso Not obj.EsCarpeta Then
			Me.ObjetoSeleccionado(obj)
		End If
	End Sub
End Class
End Namespace
