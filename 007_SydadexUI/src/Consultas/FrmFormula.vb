' Edits the formula text of one element, which can be a query object, a conditional format or a
' query's post-filter, depending on the element's type. The constructor loads the current text,
' fills a tree with the owning query's other objects and a list with function group names from the
' repository. Choosing a group fills the function tree. Double-clicking or dragging from either
' tree inserts text at the caret through AgregarTexto. Aceptar writes the text back only when Test
' returns True.
Namespace Consultas
<Sydadex.UI.Comun.attBingoForm(Sydadex.BI.Core.TiposBase.ObjetoConsulta, "Editor de fórmulas", "Puede crear una fórmula utilizando operadores aritméticos, operadores lógicos, las fórumas analíticas y los objetos de la consulta.")> _
Friend Class FrmFormula
    Implements Comun.IBingoForm

    ''' <summary>
    ''' Tree of the query's objects; declared WithEvents so its double-click and drag handlers can
    ''' attach.
    ''' </summary>
    Private WithEvents tvObjetosConsulta As Controles.BingoTreeView
    Private tvFunciones As ComponentFactory.Krypton.Toolkit.KryptonTreeView
    ''' <summary>
    ''' Inner TreeView of the Krypton tree; the DoubleClick and ItemDrag handlers attach here, not
    ''' to the wrapper.
    ''' </summary>
    Private WithEvents _tvFunciones As TreeView
    Private WithEvents tvGrupos As New ComponentFactory.Krypton.Toolkit.KryptonListBox
    ''' <summary>
    ''' Maps each function group name to its function names; the keys fill tvGrupos and each value
    ''' fills the function tree.
    ''' </summary>
    Private DicFuncionesDb As Dictionary(Of String, List(Of String))
    ''' <summary>
    ''' Element being edited; its Tipo decides which of the three accessors below returns it.
    ''' </summary>
    Private ElementoFormula As BI.Core.ClaseBase

    Public Sub New(b As BI.Core.ClaseBase)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        ElementoFormula = b

        Dim objcon As BI.Consultas.Consulta = Nothing
        Dim frm As String = ""

        ' Checks run in this order; the first accessor that returns an element supplies both the
        ' starting text and the owning query.
        If ObjetoConsulta() IsNot Nothing Then
            frm = ObjetoConsulta.FormulaHumana
            objcon = ObjetoConsulta.Consulta()
        ElseIf FormatoCondicional() IsNot Nothing Then
            frm = FormatoCondicional.FormulaHumana
            objcon = FormatoCondicional.Consulta
        ElseIf ConsultaPostFiltro() IsNot Nothing Then
            frm = ConsultaPostFiltro.FormulaPostconsultaHumana
            ' For a post-filter the edited element is itself the query that owns the objects.
            objcon = ConsultaPostFiltro()
        End If


        tvGrupos.Dock = DockStyle.Fill
        PanelGrupos.Controls.Add(tvGrupos)

        txtFormula.Text = frm
        tvObjetosConsulta = New Controles.BingoTreeView(BI.Core.TiposBase.ObjetoConsulta)
        For Each objc As BI.Consultas.ObjetoConsulta In objcon.ObjetosConsulta()
            ' The object whose formula is being edited is left out of the list of objects that can
            ' be inserted.
            If objc IsNot ObjetoConsulta() Then
                tvObjetosConsulta.NuevoHijo(objc)
            End If
        Next
        tvObjetosConsulta.ExpandAll()
		PanelConsulta.Controls.Add(tvObjetosConsulta)
		tvObjetosConsulta.Dock = DockStyle.Fill

		tvFunciones = New ComponentFactory.Krypton.Toolkit.KryptonTreeView
		' Must be assigned before any event can fire, since the handlers listen on this field.
		_tvFunciones = tvFunciones.TreeView
		tvFunciones.ShowLines = False
		tvFunciones.ShowPlusMinus = False
		tvFunciones.ShowRootLines = False
		tvFunciones.Dock = DockStyle.Fill
		DicFuncionesDb = BI.Repositorio.Repo.FuncionesBingo

		For Each grupo In DicFuncionesDb.Keys
			tvGrupos.Items.Add(grupo)
		Next

        PanelFunciones.Controls.Add(tvFunciones)
        ' AllowDrop enables the DragOver and DragDrop handlers; HideSelection False keeps the
        ' caret visible while focus is in a tree.
        txtFormula.AllowDrop = True
        txtFormula.HideSelection = False
        tvFunciones.TabStop = False
        tvObjetosConsulta.TabStop = False
    End Sub

    ''' <summary>
    ''' Each accessor returns Nothing unless the element's Tipo matches, so at most one of the three
    ''' is non-Nothing.
    ''' </summary>
    Public Function ObjetoConsulta() As BI.Consultas.ObjetoConsulta
        If ElementoFormula.Tipo() = BI.Core.TiposBase.ObjetoConsulta Then
            Return CType(ElementoFormula, BI.Consultas.ObjetoConsulta)
        End If
        Return Nothing
    End Function

    Public Function FormatoCondicional() As BI.Consultas.FormatoCondicional
        If ElementoFormula.Tipo() = BI.Core.TiposBase.FormatoCondicional Then
            Return CType(ElementoFormula, BI.Consultas.FormatoCondicional)
        End If
        Return Nothing
    End Function

    Public Function ConsultaPostFiltro() As BI.Consultas.Consulta
        If ElementoFormula.Tipo() = BI.Core.TiposBase.Consulta Then
            Return CType(ElementoFormula, BI.Consultas.Consulta)
        End If
        Return Nothing
    End Function

    Public Function Aceptar() As Boolean Implements Comun.IBingoForm.Aceptar
		If Test() Then
			If ObjetoConsulta() IsNot Nothing Then
				ObjetoConsulta.FormulaHumana = txtFormula.Text
				ObjetoConsulta.EsFormula = True
			ElseIf FormatoCondicional() IsNot Nothing Then
				FormatoCondicional.FormulaHumana = txtFormula.Text
			ElseIf ConsultaPostFiltro() IsNot Nothing Then
				ConsultaPostFiltro.FormulaPostconsultaHumana = txtFormula.Text
                ' The query is also marked as having a post-filter, as a query object is marked as
                ' a formula above.
                ConsultaPostFiltro.TieneFiltroPostconsulta = True
            End If

            Return True
        Else
            Return False
        End If
    End Function

    Public Sub Cancelar() Implements Comun.IBingoForm.Cancelar
    End Sub

    Private Sub tvFunciones_DoubleClick(sender As Object, e As EventArgs) Handles _tvFunciones.DoubleClick
        Dim ss = _tvFunciones.SelectedNode
        If ss IsNot Nothing Then
            ' Functions are inserted with empty parentheses; AgregarTexto then leaves the caret
            ' between them.
            AgregarTexto(ss.Text & "()")
        End If
    End Sub

    Private Sub tvObjetosConsulta_DobleClicEvent(sender As Object, e As BI.Core.SydadexBaseEventArgs) Handles tvObjetosConsulta.DobleClicEvent
        Dim oo = CType(e.Elemento, BI.Consultas.ObjetoConsulta)
        If oo IsNot Nothing Then
            AgregarTexto("[" & oo.Nombre & "]")
        End If
    End Sub

    ''' <summary>
    ''' Replaces any selection, starts an empty formula with "=", then inserts s. Example: empty box
    ''' and s = "SUMA()" gives "=SUMA()", selstart 1, caret at 1 + 6 = 7, then moved back to 6,
    ''' inside the parentheses. For "[Ventas]" the caret stays after "]".
    ''' </summary>
    Private Sub AgregarTexto(ByVal s As String)
        txtFormula.SelectedText = ""
        If txtFormula.Text = "" Then
            txtFormula.Text = "="
            txtFormula.SelectionStart = 1
        End If
        Dim selstart = txtFormula.SelectionStart
        txtFormula.SelectedText = s
        txtFormula.SelectionStart = selstart + s.Length
        If s.EndsWith(")", StringComparison.OrdinalIgnoreCase) Then
            txtFormula.SelectionStart -= 1
        End If

        txtFormula.Focus()

    End Sub

    Private Sub tvObjetos_ItemDrag(sender As Object, e As ItemDragEventArgs) Handles tvObjetosConsulta.ItemDrag
        Dim ss = CType(e.Item, TreeNode)
        If ss IsNot Nothing Then
            ' Only nodes holding a query object start a drag; the object itself is the drag
            ' payload.
            Dim oo = TryCast(CType(ss, Controles.BingoTreeNode).Elemento, BI.Consultas.ObjetoConsulta)
            If oo IsNot Nothing Then
                tvObjetosConsulta.DoDragDrop(oo, DragDropEffects.Copy)
            End If
        End If
    End Sub

    Private Sub tvFunciones_ItemDrag(sender As Object, e As ItemDragEventArgs) Handles _tvFunciones.ItemDrag
        Dim ss = CType(e.Item, TreeNode)
        If ss IsNot Nothing Then
            ' The TreeNode itself is the payload, which is what txtFormula_DragDrop looks for
            ' first.
            tvFunciones.DoDragDrop(ss, DragDropEffects.Copy)
        End If
    End Sub

    Private Sub txtFormula_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles txtFormula.DragDrop
        ' Drop coordinates are in screen space; converting them places the caret at the drop point
        ' before inserting.
        Dim pos As Point = txtFormula.PointToClient(New Point(e.X, e.Y))
        Dim index As Integer = txtFormula.GetCharIndexFromPosition(pos)
        txtFormula.SelectionStart = index
        txtFormula.SelectionLength = 0

        If e.Data.GetDataPresent(GetType(TreeNode)) Then
            Dim tn As TreeNode = CType(e.Data.GetData(GetType(TreeNode)), TreeNode)
            AgregarTexto(tn.Text & "()")
            e.Effect = DragDropEffects.Copy
        ElseIf e.Data.GetDataPresent(GetType(BI.Consultas.ObjetoConsulta)) Then
            Dim oo As BI.Consultas.ObjetoConsulta = CType(e.Data.GetData(GetType(BI.Consultas.ObjetoConsulta)), BI.Consultas.ObjetoConsulta)
            AgregarTexto("[" & oo.Nombre & "]")
        End If
    End Sub

    Private Sub txtFormula_DragOver(ByVal sender As Object, ByVal e As DragEventArgs) Handles txtFormula.DragOver

        ' Any other payload leaves the effect unchanged, so the drop is refused.
        If e.Data.GetDataPresent(GetType(TreeNode)) = True Then
            e.Effect = DragDropEffects.Copy
        ElseIf e.Data.GetDataPresent(GetType(BI.Consultas.ObjetoConsulta)) = True Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    Public Function EsExpresionWhere() As Boolean
        ' True for a conditional format or post-filter; only a query object formula returns False.
        Return FormatoCondicional() IsNot Nothing Or ConsultaPostFiltro() IsNot Nothing
    End Function

    Private Sub btnTest_Click(sender As Object, e As EventArgs) Handles btnTest.Click
        If Test() Then
            Comun.Box.MensajeInfo("La fórmula es sintácticamente correcta.")
        End If
    End Sub

	Private Sub tvGrupos_SelectedValueChanged(sender As Object, e As EventArgs) Handles tvGrupos.SelectedValueChanged
		' Cleared first so that an unknown or empty selection leaves the function tree empty.
		tvFunciones.Nodes.Clear()
		Dim grupo = CStr(tvGrupos.SelectedItem)
		If grupo IsNot Nothing AndAlso DicFuncionesDb.ContainsKey(grupo) Then
			Dim enumerable = DicFuncionesDb(grupo)
			' Functions are listed in alphabetical order by the default string comparison.
			Dim nds = (From ss In enumerable.OrderBy(Function(ss) ss) Select New TreeNode(ss)).ToArray
			tvFunciones.Nodes.AddRange(nds)
		End If

	End Sub

End Class
End Namespace
