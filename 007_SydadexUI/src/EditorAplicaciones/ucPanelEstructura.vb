Imports Sydadex.BI.Core
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.UI.Controles

Namespace EditorAplicaciones

''' <summary>
''' Shows one part of the main query in a tree: columns, filters or sort orders. The three toolbar
''' buttons act as a group, so exactly one stays checked.
''' </summary>
Friend Class ucPanelEstructura


    Private tv As BingoTreeView
    Dim PanelBase As Panel


    Private Sub btnColumnas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColumnas.Click

        ' CheckOnClick would uncheck a button clicked while already checked, so its state is
        ' forced back on here.
        btnColumnas.Checked = True
        btnFiltros.Checked = False
        btnOrdenaciones.Checked = False

        ' tv only exists after Load, so this handler must not run before it.
        tv.ElementoPadre = PanelBase.ConsultaPrincipal.ObjetosConsulta
        tv.EstablecerUnSoloElementoPermitido(TiposBase.objetoconsulta)

        tv.ExpandAll()


    End Sub

    Private Sub btnFiltros_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFiltros.Click

        btnFiltros.Checked = True
        btnColumnas.Checked = False
        btnOrdenaciones.Checked = False
        tv.ElementoPadre = PanelBase.ConsultaPrincipal.FiltrosConsulta

        tv.EstablecerUnSoloElementoPermitido(TiposBase.filtroconsulta)

        tv.ExpandAll()

    End Sub

    Private Sub btnOrdenaciones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOrdenaciones.Click

        btnOrdenaciones.Checked = True
        btnFiltros.Checked = False
        btnColumnas.Checked = False


        tv.ElementoPadre = PanelBase.ConsultaPrincipal.OrdenacionesConsulta

        tv.EstablecerUnSoloElementoPermitido(TiposBase.ordenacionconsulta)

        tv.ExpandAll()

    End Sub

    Private Sub ucPanelEstructura_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'treeview de estructura
        tv = New BingoTreeView
        tv.AllowDrop = True
        Me.Controls.Add(tv)
        tv.Dock = DockStyle.Fill

        ' Docking follows z-order and the control at the back docks first, so the toolbar keeps
        ' the top strip and the tree fills the rest.
        ToolStrip1.SendToBack()

        ' Opens on the columns view once the tree exists.
        btnColumnas.PerformClick()

    End Sub

    Public Sub New(ByVal miPanelBase As Panel)

        'iniciar componentes
        InitializeComponent()

        'establecer panel base
        PanelBase = miPanelBase


        ' Nothing is checked until Load picks the columns view.
        btnColumnas.Checked = False
        btnFiltros.Checked = False
        btnOrdenaciones.Checked = False

    End Sub

    Private Sub ToolStrip1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStrip1.MouseDown

        'Cuando los botones de la barra están deshabilitados la figura general es la mano.
        'Por tanto, probamos del padre (ucPanelBase) se lo pasamos a éste que sí que controla el DoDragDrop.
        'Esto se hace para que cuando se pulse sobre la barra de herramientas del panel de estructura se pueda arrastrar el panel.

        If Not Me.Parent Is Nothing AndAlso Me.Parent.Parent.GetType Is GetType(ucPanelBase) Then

            ' Only a grandparent whose type is exactly ucPanelBase receives the click; a subclass
            ' does not.
            DirectCast(Me.Parent.Parent, ucPanelBase).ucPanelBase_MouseDown(sender, e)

        End If

        Return

    End Sub

End Class

End Namespace
