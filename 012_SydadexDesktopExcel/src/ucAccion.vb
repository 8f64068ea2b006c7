' Edits the database action settings of a ConsultaExcel. These are three catalog/action pairs
' (main, pre and post), the refresh mode applied afterwards, and which columns count as data
' input. The constructor copies the ConsultaExcel values into the control's properties, and their
' setters update text boxes, buttons and parameter panels. Choosing a catalog clears its action,
' and assigning an action rebuilds that stage's panel of ucConfigParametro editors. Load fills the
' column check list. Aceptar copies every property back into ConsultaExcel and calls Guardar on
' each parameter editor.
Imports Sydadex.BI.Catalogos

<UI.Comun.attBingoForm(BI.Core.TiposBase.Accion, "Acción en base de datos", "Defina las características de esta acción en base de datos")> Public Class ucAccion
    Implements UI.Comun.IBingoForm

#Region "    Factoria    "

    ''' <summary>
    ''' The query being edited. It is read here and by each parameter editor, and written back only
    ''' in Aceptar.
    ''' </summary>
    Dim ConsultaExcel As ConsultaExcel

    Public Sub New(ce As ConsultaExcel)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.ConsultaExcel = ce
        ' Parameter labels start disabled; each action setter enables its label only when a
        ' non-null action is assigned.
        lblPostparametros.Enabled = False
        lblPreparametros.Enabled = False
        lblParametros.Enabled = False

        ' Each catalog is set before its action on purpose: the catalog setters reset the action
        ' to Nothing, so reversing the order would wipe the stored action and its parameter
        ' editors.
        Catalogo = ce.CatalogoAccion
        Accion = ce.Accion
        Precatalogo = ce.CatalogoPreaccion
        Preaccion = ce.Preaccion
        Postcatalogo = ce.CatalogoPostaccion
        Postaccion = ce.Postaccion
        ' A value matching no Select Case branch leaves the radio buttons as they are.
        ActualizacionDespues = ce.ActualizacionDespues

    End Sub

    ''' <summary>
    ''' Always returns True. The three action properties return the stored fields, while
    ''' ActualizacionDespues is read back from the radio buttons.
    ''' </summary>
    Public Function Aceptar() As Boolean Implements UI.Comun.IBingoForm.Aceptar
        ConsultaExcel.CatalogoAccion = Catalogo
        ConsultaExcel.Accion = Accion
        ConsultaExcel.ActualizacionDespues = ActualizacionDespues
        ConsultaExcel.CatalogoPreaccion = Precatalogo
        ConsultaExcel.Preaccion = Preaccion
        ConsultaExcel.CatalogoPostaccion = Postcatalogo
        ConsultaExcel.Postaccion = Postaccion
        ' Items are the ConsultaExcel.Columnas objects added in Load, so setting EsDataInput
        ' updates those column objects directly from their checked state.
        For Each col As ColumnaExcel In chkDatainput.Items
            col.EsDataInput = chkDatainput.CheckedItems.Contains(col)
        Next
        ' The panels hold only the editors created by the action setters, so each child casts to
        ' ucConfigParametro.
        For Each ctrl As ucConfigParametro In PanelParametros.Controls
            ctrl.Guardar()
        Next
        For Each ctrl As ucConfigParametro In PanelPreparametros.Controls
            ctrl.Guardar()
        Next
        For Each ctrl As ucConfigParametro In PanelPostParametros.Controls
            ctrl.Guardar()
        Next

        Return True
    End Function

    ''' <summary>
    ''' Nothing to undo here: the setters only change this control's fields and UI, and the copy
    ''' into ConsultaExcel happens in Aceptar.
    ''' </summary>
    Public Sub Cancelar() Implements UI.Comun.IBingoForm.Cancelar
    End Sub

#End Region

    Private Sub ucAccion_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Each column is added with its current EsDataInput value as its initial checked state.
        For Each col In ConsultaExcel.Columnas
            chkDatainput.Items.Add(col, col.EsDataInput)
        Next

    End Sub

    Friend Property ActualizacionDespues As TipoActualizacionDespues
        Get
            If RadioConsulta.Checked Then Return TipoActualizacionDespues.Consulta
            If RadioTodo.Checked Then Return TipoActualizacionDespues.Todo
            If RadioHoja.Checked Then Return TipoActualizacionDespues.Hoja
            Return TipoActualizacionDespues.Nada
        End Get
        Set(value As TipoActualizacionDespues)
            Select Case value
                Case TipoActualizacionDespues.Todo
                    RadioTodo.Checked = True
                Case TipoActualizacionDespues.Hoja
                    RadioHoja.Checked = True
                Case TipoActualizacionDespues.Consulta
                    RadioConsulta.Checked = True
                Case TipoActualizacionDespues.Nada
                    RadioNada.Checked = True
            End Select
        End Set
    End Property

    Dim _Catalogo As BI.Catalogos.Catalogo
    Public Property Catalogo() As BI.Catalogos.Catalogo
        Get
            Return _Catalogo
        End Get
        Set(ByVal value As BI.Catalogos.Catalogo)
            ' Reselecting the same catalog exits here, so the chosen action and its parameter
            ' editors survive.
            If value Is _Catalogo Then Exit Property
            _Catalogo = value
            If value Is Nothing Then
                txtCatalogo.Text = ""
                btnAccion.Enabled = False
            Else
                txtCatalogo.Text = value.Nombre
                btnAccion.Enabled = True
            End If
            ' A new catalog invalidates the action, which was picked from the previous catalog's
            ' Acciones.
            Accion = Nothing
        End Set
    End Property

    Dim _Precatalogo As BI.Catalogos.Catalogo
    ''' <summary>
    ''' Same pattern as Catalogo, for the catalog that supplies the pre-action.
    ''' </summary>
    Public Property Precatalogo() As BI.Catalogos.Catalogo
        Get
            Return _Precatalogo
        End Get
        Set(ByVal value As BI.Catalogos.Catalogo)
            If value Is _Precatalogo Then Exit Property
            _Precatalogo = value
            If value Is Nothing Then
                txtPrecatalogo.Text = ""
                btnPreaccion.Enabled = False
            Else
                txtPrecatalogo.Text = value.Nombre
                btnPreaccion.Enabled = True
            End If
            Preaccion = Nothing
        End Set
    End Property

    Dim _Postcatalogo As BI.Catalogos.Catalogo
    ''' <summary>
    ''' Same pattern as Catalogo, for the catalog that supplies the post-action.
    ''' </summary>
    Public Property Postcatalogo() As BI.Catalogos.Catalogo
        Get
            Return _Postcatalogo
        End Get
        Set(ByVal value As BI.Catalogos.Catalogo)
            If value Is _Postcatalogo Then Exit Property
            _Postcatalogo = value
            If value Is Nothing Then
                txtPostCatalogo.Text = ""
                btnPostAccion.Enabled = False
            Else
                txtPostCatalogo.Text = value.Nombre
                btnPostAccion.Enabled = True
            End If
            Postaccion = Nothing
        End Set
    End Property

    Dim _Accion As BI.Catalogos.Accion
    Public Property Accion() As BI.Catalogos.Accion
        Get
            Return _Accion
        End Get
        Set(ByVal value As BI.Catalogos.Accion)
            ' Reassigning the same action exits early, so the existing editors keep any edits not
            ' yet saved.
            If value Is _Accion Then Exit Property
            ' The previous action's editors are removed and disposed before the panel is rebuilt.
            LimpiarPanel(PanelParametros)
            lblParametros.Enabled = False
            _Accion = value

            If value Is Nothing Then
                txtAccion.Text = ""
                PanelParametros.Enabled = False
            Else
                lblParametros.Enabled = True
                txtAccion.Text = value.Nombre
                PanelParametros.Enabled = True

                ' Top-docked controls added later are placed above earlier ones, so the list is
                ' walked in reverse. For example, Hijos A, B, C are added as C, B, A, and A ends
                ' up at the top.
                For Each parame As BI.Catalogos.Parametro In value.Hijos.ToArray.Reverse
                    ' The TipoAccion argument tells the editor which stage, row action here, the
                    ' parameter belongs to.
                    Dim P As ucConfigParametro = New ucConfigParametro(parame, ConsultaExcel, TipoAccion.AccionFila)
                    PanelParametros.Controls.Add(P)
                    P.Dock = DockStyle.Top
                Next
            End If
        End Set
    End Property

    Dim _Preaccion As BI.Catalogos.Accion
    Public Property Preaccion() As BI.Catalogos.Accion
        Get
            Return _Preaccion
        End Get
        Set(ByVal value As BI.Catalogos.Accion)
            If value Is _Preaccion Then Exit Property
            LimpiarPanel(PanelPreparametros)
            lblPreparametros.Enabled = False
            _Preaccion = value
            If value Is Nothing Then
                txtPreaccion.Text = ""
                PanelPreparametros.Enabled = False
            Else
                txtPreaccion.Text = value.Nombre
                PanelPreparametros.Enabled = True
                lblPreparametros.Enabled = True
                For Each parame As BI.Catalogos.Parametro In value.Hijos.ToArray.Reverse
                    ' Same rebuild as Accion, but each editor is tagged as belonging to the
                    ' pre-action.
                    Dim P As ucConfigParametro = New ucConfigParametro(parame, ConsultaExcel, TipoAccion.Preaccion)
                    PanelPreparametros.Controls.Add(P)
                    P.Dock = DockStyle.Top
                Next
            End If
        End Set
    End Property

    Dim _Postaccion As BI.Catalogos.Accion
    Public Property Postaccion() As BI.Catalogos.Accion
        Get
            Return _Postaccion
        End Get
        Set(ByVal value As BI.Catalogos.Accion)
            If value Is _Postaccion Then Exit Property
            LimpiarPanel(PanelPostParametros)
            lblPostparametros.Enabled = False
            _Postaccion = value
            If value Is Nothing Then
                txtPostaccion.Text = ""
                PanelPostParametros.Enabled = False
            Else
                txtPostaccion.Text = value.Nombre
                PanelPostParametros.Enabled = True
                lblPostparametros.Enabled = True
                For Each parame As BI.Catalogos.Parametro In value.Hijos.ToArray.Reverse
                    ' Same rebuild as Accion, but each editor is tagged with TipoAccion.Posaccion
                    ' for the post-action.
                    Dim P As ucConfigParametro = New ucConfigParametro(parame, ConsultaExcel, TipoAccion.Posaccion)
                    PanelPostParametros.Controls.Add(P)
                    P.Dock = DockStyle.Top
                Next
            End If
        End Set
    End Property

    ''' <summary>
    ''' Removes the parameter editors from a panel and disposes them.
    ''' </summary>
    Private Shared Sub LimpiarPanel(panel As Control)
        ' An upper bound of Count - 1 gives exactly Count slots; an empty panel yields a
        ' zero-length array and the loop does nothing.
        Dim ctrls(panel.Controls.Count - 1) As Control
        ' The controls are copied out first, so disposing them does not happen while the panel's
        ' own collection is being changed.
        panel.Controls.CopyTo(ctrls, 0)
        panel.Controls.Clear()
        For Each ctrl As Control In ctrls
            ctrl.Dispose()
        Next
    End Sub

    Private Sub btnCatalogo_Click(sender As System.Object, e As System.EventArgs) Handles btnCatalogo.Click
        ' The selector lists the repository's catalogs with the current catalog preselected.
        Dim fs As New UI.Comun.FrmSeleccionar(ConsultaExcel.Repo.Catalogos, BI.Core.TiposBase.Catalogo)
        fs.ElementoSeleccionado = Catalogo
        If fs.Abrir("Catálogo", "Seleccione el catálogo con el que desea trabajar.") Then
            ' If nothing is selected, ?.Tipo gives Nothing, no Case matches, and the catalog is
            ' left unchanged rather than cleared.
            Select Case fs.ElementoSeleccionado?.Tipo
                Case BI.Core.TiposBase.Catalogo
                    Catalogo = fs.ElementoSeleccionado
            End Select
        End If

    End Sub

    Private Sub btnPreCatalogo_Click(sender As System.Object, e As System.EventArgs) Handles btnPrecatalogo.Click
        ' Same flow as btnCatalogo_Click, assigning Precatalogo and so resetting Preaccion when it
        ' changes.
        Dim fs As New UI.Comun.FrmSeleccionar(ConsultaExcel.Repo.Catalogos, BI.Core.TiposBase.Catalogo)
        fs.ElementoSeleccionado = Precatalogo
        If fs.Abrir("Catálogo", "Seleccione el catálogo con el que desea trabajar.") Then
            Select Case fs.ElementoSeleccionado?.Tipo
                Case BI.Core.TiposBase.Catalogo
                    Precatalogo = fs.ElementoSeleccionado
            End Select
        End If

    End Sub
    Private Sub btnPostCatalogo_Click(sender As System.Object, e As System.EventArgs) Handles btnPostCatalogo.Click
        ' Same flow as btnCatalogo_Click, assigning Postcatalogo and so resetting Postaccion when
        ' it changes.
        Dim fs As New UI.Comun.FrmSeleccionar(ConsultaExcel.Repo.Catalogos, BI.Core.TiposBase.Catalogo)
        fs.ElementoSeleccionado = Postcatalogo
        If fs.Abrir("Catálogo", "Seleccione el catálogo con el que desea trabajar.") Then
            Select Case fs.ElementoSeleccionado?.Tipo
                Case BI.Core.TiposBase.Catalogo
                    Postcatalogo = fs.ElementoSeleccionado
            End Select
        End If

    End Sub

    Private Sub btnAccion_Click(sender As System.Object, e As System.EventArgs) Handles btnAccion.Click
        ' The action list comes from Catalogo.Acciones, so there is nothing to choose from without
        ' a catalog.
        If Catalogo Is Nothing Then Exit Sub
        Dim s As New UI.Comun.Seleccionador(BI.Core.TiposBase.Accion)
        s.FijarTitulos("Acciones de negocio", "Seleccione la acción de negocio que quiere aplicar sobre esta consulta.")
        ' The current action is passed in as the preselected entry. Only a selection of type
        ' Accion is assigned, which triggers the rebuild of the parameter panel.
        If s.Seleccionar(Catalogo.Acciones, Accion) Then
            Select Case s.ElementoSeleccionado?.Tipo
                Case BI.Core.TiposBase.Accion
                    Accion = s.ElementoSeleccionado
            End Select
        End If

    End Sub

    Private Sub btnPreAccion_Click(sender As System.Object, e As System.EventArgs) Handles btnPreaccion.Click
        ' Preactions are chosen from Precatalogo.Acciones, so this exits when no pre-catalog is
        ' set.
        If Precatalogo Is Nothing Then Exit Sub
        Dim s As New UI.Comun.Seleccionador(BI.Core.TiposBase.Accion)
        s.FijarTitulos("Acciones de negocio", "Seleccione la acción de negocio que quiere aplicar sobre esta consulta.")
        If s.Seleccionar(Precatalogo.Acciones, Preaccion) Then
            Select Case s.ElementoSeleccionado?.Tipo
                Case BI.Core.TiposBase.Accion
                    Preaccion = s.ElementoSeleccionado
            End Select
        End If

    End Sub
    Private Sub btnPostAccion_Click(sender As System.Object, e As System.EventArgs) Handles btnPostAccion.Click
        ' Postactions are chosen from Postcatalogo.Acciones, so this exits when no post-catalog is
        ' set.
        If Postcatalogo Is Nothing Then Exit Sub
        Dim s As New UI.Comun.Seleccionador(BI.Core.TiposBase.Accion)
        s.FijarTitulos("Acciones de negocio", "Seleccione la acción de negocio que quiere aplicar sobre esta consulta.")
        If s.Seleccionar(Postcatalogo.Acciones, Postaccion) Then
            Select Case s.ElementoSeleccionado?.Tipo
                Case BI.Core.TiposBase.Accion
                    Postaccion = s.ElementoSeleccionado
            End Select
        End If

    End Sub

End Class
