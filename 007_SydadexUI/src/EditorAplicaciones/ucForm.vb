' Shows the rows of a query result as a single-record form. Each visible query object becomes a
' label and a text box, bound through BindingSource1 to the default view of the query's DataTable,
' and BindingNavigator1 steps between rows. Actualizar must run before the navigation, selection
' and filter members, because it sets Query and the data source they read. Moving to another row
' replaces the query's selection with the current row and raises SeleccionCambiada, while editable
' boxes commit their value when validated. Cross-tab queries are refused, and copying only shows a
' message.
Imports Sydadex.BI.Consultas
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.Framework.General
Imports Sydadex.UI.Comun

Namespace EditorAplicaciones
Friend Class ucForm
    Implements IControlPanelBase

    Private PanelBase As Sydadex.BI.Aplicaciones.Panel
    Private Query As TareaQuery

    ''' <summary>
    ''' Declared WithEvents so RendererChanged can keep the navigator's toolbar renderer in step
    ''' with the report control.
    ''' </summary>
    Private WithEvents ControlInforme As ucInforme

    Public Sub New(ByVal ucInforme As ucInforme, ByVal pb As Sydadex.BI.Aplicaciones.Panel)
        InitializeComponent()
        Me.ControlInforme = ucInforme
        Me.PanelBase = pb
    End Sub

    ''' <summary>
    ''' The check skips the assignment while the navigator does not exist.
    ''' </summary>
    Private Sub ControlInforme_RendererChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ControlInforme.RendererChanged
        If Me.BindingNavigator1 IsNot Nothing Then
            Me.BindingNavigator1.Renderer = ControlInforme.Renderer
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the whole form on every call, replacing any controls and bindings from an earlier
    ''' query.
    ''' </summary>
    Public Sub Actualizar(ByVal q As TareaQuery) Implements IControlPanelBase.Actualizar
        ' Checked before anything is changed, so a pivot query leaves the current form and Query
        ' as they were.
        If PanelBase.ConsultaPrincipal().EsPivot Then
            Throw New SydadexException("No se puede transformar una tabla cruzada en un formulario!")
        End If
        Me.Query = q

        Me.BindingNavigator1.Renderer = ControlInforme.Renderer
        Me.BindingSource1.DataSource = Me.Query.DataTable.DefaultView
        Me.BindingNavigator1.GripStyle = ToolStripGripStyle.Hidden
        Me.BindingNavigatorDeleteItem.Visible = False
        Me.BindingNavigatorAddNewItem.Visible = False

        ' Runs from last to first because disposing a control removes it from the collection,
        ' which would shift later indexes. Bindings are cleared first so the disposed boxes no
        ' longer hang on BindingSource1.
        For i As Integer = Me.PanelForm.Controls.Count - 1 To 0 Step -1
            Me.PanelForm.Controls(i).DataBindings.Clear()
            Me.PanelForm.Controls(i).Dispose()
        Next
        Me.PanelForm.Controls.Clear()
        ' coor is the margin on the left, the right, the top and the bottom. y is the running
        ' vertical position. For example, with a 23-pixel label the first box starts at
        ' 10+23+3=36.
        Dim coor As Integer = 10, y As Integer = coor
        For Each o As ObjetoConsulta In q.ObjetosConsulta
            If o.Visible Then
                Dim lblTitulo As New Windows.Forms.Label
                Dim txtValor As TextBoxBase
                If o.EsTextoLargo Then
                    txtValor = New RichTextBox
                Else
                    txtValor = New TextBox
                End If
                txtValor.CausesValidation = True
                lblTitulo.TextAlign = ContentAlignment.BottomLeft
                lblTitulo.Text = o.Nombre
                Me.PanelForm.Controls.Add(lblTitulo)
                lblTitulo.Dock = DockStyle.Top
                ' With update mode OnValidation, the text box writes its value back to the row when
                ' it is validated. The column value is displayed using o.Formato.
                txtValor.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSource1, o.CampoAlias, True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing, o.Formato))

                ' Only EsDataInput columns are editable, and only those commit their edit on
                ' Validating.
                txtValor.ReadOnly = Not o.EsDataInput
                If o.EsDataInput Then AddHandler txtValor.Validating, AddressOf TextBOx_TextChanged
                Me.PanelForm.Controls.Add(txtValor)
                lblTitulo.Location = New Point(coor, y)
                y = y + lblTitulo.Height + 3
                txtValor.Location = New Point(coor, y)
                If o.EsTextoLargo Then
                    txtValor.Multiline = True
                    txtValor.WordWrap = False
                    ' Long text gets four times the box's height and scrolls sideways instead of
                    ' wrapping.
                    txtValor.Height = txtValor.Height * 4
                Else
                    txtValor.Multiline = False
                End If
                txtValor.BorderStyle = BorderStyle.Fixed3D
                y = y + txtValor.Height + 3
                ' Both controls leave coor on each side, and the right anchor stretches them when
                ' the panel widens.
                lblTitulo.Width = PanelForm.Width - 2 * coor
                txtValor.Width = PanelForm.Width - 2 * coor
                lblTitulo.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
                ' When the last object of the collection is long text, its box fills the panel
                ' down to 2*coor above the bottom. It is also anchored to the bottom so it grows
                ' with the panel.
                If o.EsTextoLargo AndAlso o Is o.ObjetosConsulta.Last Then
                    txtValor.Height = PanelForm.Height - txtValor.Top - 2 * coor
                    txtValor.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Bottom
                Else
                    txtValor.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
                End If
            End If
        Next
        Me.BindingNavigator1.BindingSource = Me.BindingSource1
    End Sub

    ''' <summary>
    ''' Has the EventHandler signature so it can be wired to a button or menu. It pushes pending
    ''' edits of the current row into the view.
    ''' </summary>
    Public Sub AceptarCambios(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.BindingSource1.EndEdit()
    End Sub

    Public Event BeginDragDependencia(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Implements IControlPanelBase.BeginDragDependencia
    ''' <summary>
    ''' Copying is not supported, so the user only sees an information message.
    ''' </summary>
    Public Sub Copiar() Implements IControlPanelBase.Copiar
        Box.MensajeInfo("No es posible copiar un formulario en el portapapeles.")
    End Sub
    Public Event DragOverDependencia(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Implements IControlPanelBase.DragOverDependencia
    Public Event DropDependencia(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Implements IControlPanelBase.DropDependencia
    ''' <summary>
    ''' Returns Nothing until Actualizar has set Query. After that it delegates to the query's
    ''' ClausulaWhereSeleccion for the given dependencies.
    ''' </summary>
    Public ReadOnly Property ClausulaWhere(ByVal deps As System.Collections.Generic.IEnumerable(Of Dependencia)) As System.Collections.Generic.IEnumerable(Of Sydadex.BI.Consultas.FiltroEntrada)
        Get
            If Me.Query IsNot Nothing Then
                Return Me.Query.ClausulaWhereSeleccion(deps)
            Else
                Return Nothing
            End If
        End Get
    End Property
    Public Event EstructuraCambiada(ByVal sender As Object) Implements IControlPanelBase.EstructuraCambiada
    Public Event Pintando(ByVal sender As Object) Implements IControlPanelBase.Pintando

    Public Event SeleccionCambiada(ByVal sender As Object) Implements IControlPanelBase.SeleccionCambiada

    Private Sub btnAnterior_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dv As DataView = Me.Query.DataTable.DefaultView
    End Sub

    ''' <summary>
    ''' Keeps the query's selection at exactly the current row: it is cleared, refilled, and then
    ''' listeners are notified. This needs Query to be set.
    ''' </summary>
    Private Sub BindingSource1_CurrentItemChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingSource1.CurrentItemChanged
        Me.Query.BorrarSeleccion()
        Me.Query.AgregarSeleccion(Me.BindingSource1.Current)
        RaiseEvent SeleccionCambiada(Me)
    End Sub

    ''' <summary>
    ''' Wired to Validating of editable boxes, not to TextChanged. EndEdit writes the row edit into
    ''' the DataTable.
    ''' </summary>
    Private Sub TextBOx_TextChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Me.BindingSource1.EndEdit()
    End Sub

    ''' <summary>
    ''' The form offers no control for linking, so Nothing is returned.
    ''' </summary>
    Public ReadOnly Property ControlVinculable() As System.Windows.Forms.Control Implements IControlPanelBase.ControlVinculable
        Get
            Return Nothing
        End Get
    End Property

    Public Event ErrorInesperado(ByVal sender As Object, ByVal e As System.Exception) Implements IControlPanelBase.ErrorInesperado

    ''' <summary>
    ''' A right-button press on the panel background starts a dependency drag, which is passed to
    ''' the host through BeginDragDependencia.
    ''' </summary>
    Private Sub PanelForm_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelForm.MouseDown
        If e.Button = MouseButtons.Right Then
            RaiseEvent BeginDragDependencia(sender, e)
        End If
    End Sub
End Class
End Namespace
