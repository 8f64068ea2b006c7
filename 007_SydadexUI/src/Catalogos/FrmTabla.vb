' A WinForms user control edits one catalog table definition: it copies the Tabla's values into
' its controls on load and writes them back in Aceptar, which the host's Aceptar button and
' several tab-enter handlers call. Derived tables and plain tables share the control, but only one
' of the two type pages survives load. Reference properties (detail table, three additional
' tables, time fields) keep the chosen object in a backing field and mirror its Nombre in a
' read-only textbox. Other tabs run queries against the table's catalog for verification, sample
' content, profiling, row counts and derived-SQL column discovery.
Imports Sydadex.BI.Core
Imports Sydadex.BI.Catalogos
Imports Sydadex.UI.Comun

Namespace Catalogos
<attBingoForm(TiposBase.Tabla, "Tabla", "Defina las características de esta tabla.")> _
Friend Class FrmTabla
    Inherits System.Windows.Forms.UserControl
    Implements IBingoForm

    'El botón [Aceptar] del formulario principal inserta o actualiza el objeto cuyos datos se presentan en el formulario
    Dim Tabla As Tabla
    ''' <summary>
    ''' Tabla is stored first because nearly every member dereferences it, so miTabla must not be
    ''' Nothing; the verification control is docked into its tab here, once per instance.
    ''' </summary>
    Sub New(ByVal miTabla As Tabla)
        Tabla = miTabla
        InitializeComponent()
        ucVerificarTabla.Dock = DockStyle.Fill
        Me.TabPageVerificar.Controls.Add(ucVerificarTabla)
    End Sub

    ''' <summary>
    ''' Created with the form, but only docked into pProfiling during Load; btnEjecutarDP_Click
    ''' feeds it the chosen field.
    ''' </summary>
    Private UcDataProfiling1 As New FrmDataProfiling

    Private Sub frmTabla_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' The same catalog-wide reset runs again at the start of Aceptar, so precalculated tables
        ' are cleared both before editing and before saving.
        Tabla.Catalogo().Objetos.ResetTodasTablasPrecalculadas()

        ' Exactly one of the two type pages is removed, and NombreAlias reads its value from
        ' whichever alias box belongs to the remaining page.
        If Tabla.EsTablaDerivada Then
            Me.TabTipoTabla.Pages.Remove(Me.TabTabla)
        Else
            Me.TabTipoTabla.Pages.Remove(Me.TabTablaDerivada)
        End If


        Dim BingoListaCampos As New Controles.BingoListBox(klbCampos)
        BingoListaCampos.ElementoPadre = Tabla.Campos
        Me.txtSQLDerivada.Text = Tabla.SqlLibre

        TablaDetalle = Tabla.TablaDetalle
        TablaAdicional1 = Tabla.TablaAdicional1
        TablaAdicional2 = Tabla.TablaAdicional2
        TablaAdicional3 = Tabla.TablaAdicional3
        txtBaseDatos.Text = Tabla.BaseDeDatos
        Me.NombreAlias = Tabla.NombreAlias
        txtEsquema.Text = Tabla.Esquema
        txtNombreTabla.Text = Tabla.NombreTabla
        ' The checkbox is ticked only when the stored clause has non-blank content, e.g. "   "
        ' leaves it unticked; the text is still loaded below, but Aceptar stores "" while the box
        ' is unticked.
        Me.TieneClausulaWhere = Not String.IsNullOrEmpty(Tabla.ClausulaWhere.Trim)
        Me.txtWhere.Enabled = chkClausulaWhere.Checked
        txtWhere.Text = Tabla.ClausulaWhere
        txtDescripcion.Text = Tabla.Descripcion
        txtNumRegistros.Text = Tabla.NumRegistros

        ' Only sample data that was already computed is shown; CalcularDatosMuestra fetches fresh
        ' rows on demand.
        If Tabla.DatosMuestra IsNot Nothing Then dgContenido.DataSource = Tabla.DatosMuestra


        UcDataProfiling1.Dock = DockStyle.Fill
        pProfiling.Controls.Add(UcDataProfiling1)

        ' Set by SeleccionarVerValores, which must be called before Load for the content page to
        ' open first.
        If Not SeleccionarAlAbrir Is Nothing Then TabControl1.SelectedPage = SeleccionarAlAbrir

        Me.KryptonWrapLabel1.Text = String.Format("Las tablas adicionales se incluyen en la query siempre que se utiliza esta tabla. De esta manera, se puede forzar la inclusión de relaciones o filtros específicos para, por ejemplo, limitar la información a la que tiene acceso cada usuario ({0}).", "@USER")
        TabTipoTabla.SelectedPage = Me.TabTabla

        Dim tblDatos As DataTable = Tabla.DataRow.Table

        ' Limits the derived SQL textbox to the storage column's own MaxLength so typed SQL cannot
        ' exceed what the underlying DataRow column accepts.
        If tblDatos.Columns.Contains(ColumnSqlLibre) Then
            txtSQLDerivada.MaxLength = tblDatos.Columns(ColumnSqlLibre).MaxLength
        End If

        EsTablaTiempo = Tabla.EsTablaTiempo
        CampoYear = Tabla.CampoYear
        CampoQuarter = Tabla.CampoQuarter
        CampoMonth = Tabla.CampoMonth
        txtCamposOrdenacion.Text = Tabla.CamposOrderBy

    End Sub
    ''' <summary>
    ''' Page to select when the control loads; Nothing keeps the designer's default page.
    ''' </summary>
    Private SeleccionarAlAbrir As ComponentFactory.Krypton.Navigator.KryptonPage
    Public Sub SeleccionarVerValores()
        SeleccionarAlAbrir = TabContenido
    End Sub

    ''' <summary>
    ''' The getter trims and reads the box of the active type page; the setter fills both boxes so
    ''' either page shows the same alias.
    ''' </summary>
    Public Property NombreAlias() As String
        Get
            If Tabla.EsTablaDerivada Then
                Return Me.txtAliasDerivada.Text.Trim
            Else
                Return Me.txtAlias.Text.Trim
            End If
        End Get
        Set(ByVal value As String)
            Me.txtAlias.Text = value
            Me.txtAliasDerivada.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Validates the name first and returns False before writing anything to Tabla; otherwise
    ''' copies every control value back and returns True.
    ''' </summary>
    Function Aceptar() As Boolean Implements IBingoForm.Aceptar
        Tabla.Catalogo().Objetos.ResetTodasTablasPrecalculadas()

        ' Derived tables need an alias and plain tables need a physical table name; the other name
        ' is not checked for either type.
        If (Tabla.EsTablaDerivada And Me.NombreAlias = "") Then
            Box.MensajeExclamativo("Debe especificar un nombre para esta tabla derivada.")
            Return False

        ElseIf (Not Tabla.EsTablaDerivada And txtNombreTabla.Text.Trim = "") Then
            Box.MensajeExclamativo("Debe especificar un nombre para esta tabla.")
            Return False
        End If


        ' Both the database/table fields and the derived SQL are written regardless of table type,
        ' so the hidden page's values are also saved.
        Tabla.BaseDeDatos = txtBaseDatos.Text
        Tabla.SqlLibre = txtSQLDerivada.Text
        Tabla.NombreTabla = txtNombreTabla.Text


        Tabla.Esquema = txtEsquema.Text
        Tabla.TablaDetalle = TablaDetalle
        Tabla.TablaAdicional1 = TablaAdicional1
        Tabla.TablaAdicional2 = TablaAdicional2
        Tabla.TablaAdicional3 = TablaAdicional3

        If TieneClausulaWhere Then
            Tabla.ClausulaWhere = Me.txtWhere.Text
        Else
            Tabla.ClausulaWhere = ""
        End If

        Tabla.Descripcion = txtDescripcion.Text

        ' The box is disabled only while btnContarRegistros_Click runs, so the "Contando
        ' registros..." placeholder is never written into NumRegistros.
        If txtNumRegistros.Enabled Then Tabla.NumRegistros = txtNumRegistros.Text

        ' RenombrarAlias is called only when the alias actually changed, e.g. "cli" to "clientes";
        ' an unchanged alias leaves Tabla untouched.
        If Tabla.NombreAlias <> Me.NombreAlias Then Tabla.RenombrarAlias(Me.NombreAlias)

        Tabla.EsTablaTiempo = EsTablaTiempo
        Tabla.CampoYear = CampoYear
        Tabla.CampoQuarter = CampoQuarter
        Tabla.CampoMonth = CampoMonth
        Tabla.CamposOrderBy = txtCamposOrdenacion.Text
        Return True
    End Function

    Sub Cancelar() Implements IBingoForm.Cancelar
        'Botón Cancelar => nada

    End Sub

    ''' <summary>
    ''' The setter also enables or disables the clause textbox and its group so they follow the
    ''' checkbox state.
    ''' </summary>
    Public Property TieneClausulaWhere() As Boolean
        Get
            Return chkClausulaWhere.Checked
        End Get
        Set(ByVal value As Boolean)
            chkClausulaWhere.Checked = value
            Me.txtWhere.Enabled = chkClausulaWhere.Checked
            Me.KryptonGroupWhere.Enabled = chkClausulaWhere.Checked
        End Set
    End Property

    Private Sub chkClausulaWhere_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkClausulaWhere.CheckedChanged
        ' Reassigning the property to itself reruns the setter, which syncs txtWhere and
        ' KryptonGroupWhere with the new checkbox state.
        TieneClausulaWhere = TieneClausulaWhere
    End Sub

    Sub CalcularDatosMuestra()
        ' Cleared first so a failed query leaves the grid bound to Nothing rather than to stale
        ' rows; the error is shown and not rethrown.
        Tabla.DatosMuestra = Nothing

        Try
            Tabla.DatosMuestra = Tabla.Catalogo.ExecuteQuery(Tabla.SelectContenido)
        Catch ex As Exception
            Box.MensajeCritico(ex.Message)
        End Try

        dgContenido.DataSource = Tabla.DatosMuestra
    End Sub

    ''' <summary>
    ''' Current edits are written into Tabla before ucVerificarTabla.Cargar so the check runs on
    ''' what the user sees; the result of Aceptar is not checked here.
    ''' </summary>
    Private Sub TabPageVerificar_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPageVerificar.Enter
        'Grabamos lo que haya
        Aceptar()
        Me.ParentForm.Cursor = Cursors.WaitCursor
        ucVerificarTabla.Cargar(Tabla)
        Me.ParentForm.Cursor = Cursors.Default
    End Sub

    Private Sub btnEjecutarDP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEjecutarDP.Click
        If Me.ComboCampoDP.SelectedItem IsNot Nothing Then
            ' The combo's position is used directly as the index into Tabla.Campos, which holds
            ' only because TabDataProfiling_Enter fills the combo in the same iteration order.
            Dim miCampo As Campo = Tabla.Campos(Me.ComboCampoDP.SelectedIndex + 1 - 1)

            Me.UcDataProfiling1.Cargar(miCampo)

        End If

    End Sub

    ''' <summary>
    ''' The combo is rebuilt on every entry so fields added or replaced on other tabs, e.g. by
    ''' derived SQL verification, appear here.
    ''' </summary>
    Private Sub TabDataProfiling_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabDataProfiling.Enter
        Me.ComboCampoDP.Items.Clear()
        For Each miCampo As Campo In Tabla.Campos
            Me.ComboCampoDP.Items.Add(miCampo.Nombre)
        Next

    End Sub

    ''' <summary>
    ''' Writes edits into Tabla so a later content refresh queries the current definition, then sets
    ''' up the balloon tooltip with short delays.
    ''' </summary>
    Private Sub TabContenido_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabContenido.Enter

        Me.Aceptar()

        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.InitialDelay = 100
        Me.ToolTip1.ReshowDelay = 100

    End Sub
    Private ToolTip1 As New ToolTip()

    ''' <summary>
    ''' The current detail table is passed as the preselection, and the property changes only when
    ''' the selector returns True.
    ''' </summary>
    Private Sub btnTablaDetalle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTablaDetalle.Click

        Dim Seleccionador As New Seleccionador(TiposBase.Tabla)
        Seleccionador.FijarTitulos("Tablas", "Seleccione una tabla de la lista")
        If Seleccionador.SeleccionarDeLista(Tabla.Tablas, TablaDetalle) Then
            TablaDetalle = Seleccionador.ElementoSeleccionado
        End If
    End Sub
    Dim _TablaDetalle As BI.Catalogos.Tabla
    Public Property TablaDetalle() As BI.Catalogos.Tabla
        Get
            Return _TablaDetalle
        End Get
        Set(ByVal value As BI.Catalogos.Tabla)

            ' Choosing the edited table as its own detail table is turned into Nothing, which also
            ' clears the textbox.
            If value Is Tabla Then
                'No se puede seleccionar la propia tabla!!
                value = Nothing
            End If

            _TablaDetalle = value
            If value Is Nothing Then
                Me.txtTablaDetalle.Text = ""

            Else
                Me.txtTablaDetalle.Text = value.Nombre
            End If
        End Set
    End Property

    Dim _TablaAdicional1 As BI.Catalogos.Tabla
    Public Property TablaAdicional1() As BI.Catalogos.Tabla
        Get
            Return _TablaAdicional1
        End Get
        Set(ByVal value As BI.Catalogos.Tabla)

            ' Same self-reference rule as TablaDetalle: the edited table can't be its own
            ' additional table.
            If value Is Tabla Then
                'No se puede seleccionar la propia tabla!!
                value = Nothing
            End If

            _TablaAdicional1 = value
            If value Is Nothing Then
                Me.txtAdicional1.Text = ""

            Else
                Me.txtAdicional1.Text = value.Nombre
            End If
        End Set
    End Property

    Dim _TablaAdicional2 As BI.Catalogos.Tabla
    Public Property TablaAdicional2() As BI.Catalogos.Tabla
        Get
            Return _TablaAdicional2
        End Get
        Set(ByVal value As BI.Catalogos.Tabla)

            ' Same self-reference rule as TablaDetalle, applied to the second additional table.
            If value Is Tabla Then
                'No se puede seleccionar la propia tabla!!
                value = Nothing
            End If

            _TablaAdicional2 = value
            If value Is Nothing Then
                Me.txtAdicional2.Text = ""

            Else
                Me.txtAdicional2.Text = value.Nombre
            End If
        End Set
    End Property

    Dim _TablaAdicional3 As BI.Catalogos.Tabla
    Public Property TablaAdicional3() As BI.Catalogos.Tabla
        Get
            Return _TablaAdicional3
        End Get
        Set(ByVal value As BI.Catalogos.Tabla)

            ' Same self-reference rule as TablaDetalle, applied to the third additional table.
            If value Is Tabla Then
                'No se puede seleccionar la propia tabla!!
                value = Nothing
            End If

            _TablaAdicional3 = value
            If value Is Nothing Then
                Me.txtAdicional3.Text = ""

            Else
                Me.txtAdicional3.Text = value.Nombre
            End If
        End Set
    End Property

    Private Sub btnVerificarDerivada_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVerificarDerivada.Click
        ' Wrapping the SQL as a subquery with WHERE 1=0 returns no rows but keeps the column
        ' schema, e.g. "SELECT id, nombre FROM clientes" yields two columns and so two new Campo
        ' entries.
        Dim SQLTablaDerivada As String = String.Format("SELECT * FROM ({0}) a WHERE 1=0", Me.txtSQLDerivada.Text)
        Try
            Dim tblDatos As DataTable = Tabla.Catalogo.ExecuteQuery(SQLTablaDerivada)

            ' Existing fields are removed only after the query succeeds; if ExecuteQuery throws,
            ' the old field list is kept and Estado becomes Errores.
            Tabla.Campos.EliminaHijos()
            For Each Columna As DataColumn In tblDatos.Columns
                Tabla.Campos.NuevoCampo(Columna.ColumnName)
            Next

            Sydadex.UI.Comun.Box.MensajeInfo("Tabla derivada verificada correctamente.")
            ' Even a successful check leaves Estado at noverificada, not a verified state.
            Tabla.Estado = TiposEstadoTabla.noverificada

        Catch ex As Exception
            Sydadex.UI.Comun.Box.MensajeCritico(ex.Message)
            Tabla.Estado = TiposEstadoTabla.Errores
        End Try

    End Sub

    Private Sub btnAdicional1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdicional1.Click
        Dim Seleccionador As New Seleccionador(TiposBase.Tabla)
        Seleccionador.FijarTitulos("Tablas", "Seleccione una tabla de la lista")
        If Seleccionador.SeleccionarDeLista(Tabla.Tablas, TablaAdicional1) Then
            TablaAdicional1 = Seleccionador.ElementoSeleccionado
        End If
    End Sub

    Private Sub btnAdicional2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdicional2.Click
        Dim Seleccionador As New Seleccionador(TiposBase.Tabla)
        Seleccionador.FijarTitulos("Tablas", "Seleccione una tabla de la lista")
        If Seleccionador.SeleccionarDeLista(Tabla.Tablas, TablaAdicional2) Then
            TablaAdicional2 = Seleccionador.ElementoSeleccionado
        End If
    End Sub

    Private Sub btnAdicional3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdicional3.Click
        Dim Seleccionador As New Seleccionador(TiposBase.Tabla)
        Seleccionador.FijarTitulos("Tablas", "Seleccione una tabla de la lista")
        If Seleccionador.SeleccionarDeLista(Tabla.Tablas, TablaAdicional3) Then
            TablaAdicional3 = Seleccionador.ElementoSeleccionado
        End If
    End Sub

    ''' <summary>
    ''' The textbox is disabled and shows a placeholder during the synchronous count, then shows
    ''' Tabla.NumRegistros and is re-enabled.
    ''' </summary>
    Private Sub btnContarRegistros_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContarRegistros.Click
        Me.txtNumRegistros.Enabled = False
        Me.txtNumRegistros.Text = "Contando registros..."
        Me.ParentForm.Cursor = Cursors.WaitCursor

        Tabla.ContarRegistros()
        Me.ParentForm.Cursor = Cursors.Default
        Me.txtNumRegistros.Text = Tabla.NumRegistros
        Me.txtNumRegistros.Enabled = True
    End Sub

    Private Sub Panel7_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel7.Paint

    End Sub

    ''' <summary>
    ''' Shows a wait cursor while CalcularDatosMuestra runs the content query and rebinds the grid.
    ''' </summary>
    Private Sub btnActualizarTabla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActualizarTabla.Click
        Me.ParentForm.Cursor = Cursors.WaitCursor
        CalcularDatosMuestra()
        Me.ParentForm.Cursor = Cursors.Default
    End Sub

    Dim _CampoYear As BI.Catalogos.Campo
    ''' <summary>
    ''' Unlike the table references, field setters perform no self-check; Nothing clears the
    ''' textbox.
    ''' </summary>
    Public Property CampoYear() As BI.Catalogos.Campo
        Get
            Return _CampoYear
        End Get
        Set(ByVal value As BI.Catalogos.Campo)

            _CampoYear = value
            If value Is Nothing Then
                Me.txtCampoYear.Text = ""
            Else
                Me.txtCampoYear.Text = value.Nombre
            End If
        End Set
    End Property


    Dim _CampoMonth As BI.Catalogos.Campo
    Public Property CampoMonth() As BI.Catalogos.Campo
        Get
            Return _CampoMonth
        End Get
        Set(ByVal value As BI.Catalogos.Campo)

            _CampoMonth = value
            If value Is Nothing Then
                Me.txtCampoMes.Text = ""
            Else
                Me.txtCampoMes.Text = value.Nombre
            End If
        End Set
    End Property


    Dim _CampoQuarter As BI.Catalogos.Campo
    Public Property CampoQuarter() As BI.Catalogos.Campo
        Get
            Return _CampoQuarter
        End Get
        Set(ByVal value As BI.Catalogos.Campo)

            _CampoQuarter = value
            If value Is Nothing Then
                Me.txtCampoTrimestre.Text = ""
            Else
                Me.txtCampoTrimestre.Text = value.Nombre
            End If
        End Set
    End Property

    ''' <summary>
    ''' The setter also enables the panel holding the year, quarter and month field pickers only
    ''' when the table is marked as a time table.
    ''' </summary>
    Public Property EsTablaTiempo() As Boolean
        Get
            Return chkTablatiempo.Checked
        End Get
        Set(ByVal value As Boolean)
            chkTablatiempo.Checked = value
            Me.panelTablaTiempo.Enabled = value
        End Set
    End Property

    Private Sub chkTablatiempo_CheckedChanged(sender As Object, e As EventArgs) Handles chkTablatiempo.CheckedChanged
        ' Reassigning the property to itself reruns the setter so panelTablaTiempo follows the
        ' checkbox.
        EsTablaTiempo = EsTablaTiempo
    End Sub

    ''' <summary>
    ''' Year, quarter and month pickers all choose from this table's own Campos and keep the current
    ''' value when the selector returns False.
    ''' </summary>
    Private Sub btnCampoAnyo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCampoAnyo.Click
        Dim Seleccionador As New Seleccionador(TiposBase.Campo)
        Seleccionador.FijarTitulos("Tablas", "Seleccione el campo 'Año' de la tabla de tiempo")
        If Seleccionador.SeleccionarDeLista(Tabla.Campos, CampoYear) Then
            CampoYear = Seleccionador.ElementoSeleccionado
        End If
    End Sub

    Private Sub btnCampoTrimestre_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCampoTrimestre.Click
        Dim Seleccionador As New Seleccionador(TiposBase.Campo)
        Seleccionador.FijarTitulos("Tablas", "Seleccione el campo 'Trimestre' de la tabla de tiempo")
        If Seleccionador.SeleccionarDeLista(Tabla.Campos, CampoQuarter) Then
            CampoQuarter = Seleccionador.ElementoSeleccionado
        End If
    End Sub

    Private Sub btnCampoMes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCampoMes.Click
        Dim Seleccionador As New Seleccionador(TiposBase.Campo)
        Seleccionador.FijarTitulos("Tablas", "Seleccione el campo 'Mes' de la tabla de tiempo")
        If Seleccionador.SeleccionarDeLista(Tabla.Campos, CampoMonth) Then
            CampoMonth = Seleccionador.ElementoSeleccionado
        End If
    End Sub
End Class
End Namespace
