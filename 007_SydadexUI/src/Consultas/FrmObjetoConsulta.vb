' Shows and edits the settings of one query column (an ObjetoConsulta) in a tabbed dialog, then
' writes them back when the user accepts. The constructor keeps the column and builds the
' conditional-format list. Load copies each value into the controls, mostly through form
' properties whose setters also enable or disable the controls that depend on them. The
' CheckedChanged and SelectedIndexChanged handlers call those setters again so the dialog stays
' consistent while the user edits. Aceptar copies every value back onto the column. The formula
' and conditional-format buttons work on the column's own objects directly.
Imports ComponentFactory.Krypton.Navigator
Imports ComponentFactory.Krypton.Toolkit
Imports Sydadex.BI.Consultas
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun
Imports Sydadex.UI.Catalogos
Imports Sydadex.UI.Controles

Namespace Consultas
<AttMetaClase(TiposBase.ObjetoConsulta)>
<attBingoForm(TiposBase.ObjetoConsulta, "Objeto consulta", "Una columna puede mostrar información del catálogo o una fórmula a partir del resto de columnas.", FormBorderStyle.Fixed3D)>
Friend Class FrmObjetoConsulta
    Implements Comun.IBingoForm

    ''' <summary>
    ''' Declared WithEvents so the NuevoElemento handler further down is wired to it. It is only
    ''' created when the column has a FormatosCondicionales collection; otherwise it stays Nothing
    ''' and that tab is hidden.
    ''' </summary>
    Private WithEvents formatoCondicionalAdmin As Controles.BingoListAdmin
    ''' <summary>
    ''' Answers the EsVisible queries made by the Propiedades* properties, which decide in Load
    ''' which tabs are removed.
    ''' </summary>
    Private Acciones As Comun.AutoAcciones
    Private FormatoNumero As New Catalogos.TabFormatoNumero
    ''' <summary>
    ''' Page to show first; set by the Seleccionar* methods and applied once in Load, so those
    ''' methods have an effect only when called before the form loads.
    ''' </summary>
    Private SeleccionarAlAbrir As KryptonPage
    Private ObjetoConsulta As BI.Consultas.ObjetoConsulta

    ''' <summary>
    ''' Filters of this column; the two trees below both list the catalog's objects, one for
    ''' hierarchies and one for filters. All three are docked into their panels in Load.
    ''' </summary>
    Private tvFiltrosColumna As New Controles.BingoTreeView(TiposBase.FiltroConsulta)
    Private tvCatalogoJerarquia As New Controles.BingoTreeView(TiposBase.Objeto)
    Private tvCatalogoFiltro As New Controles.BingoTreeView(TiposBase.Objeto)
    Private BingoListBoxJerarquia As BingoListBox

    ''' <summary>
    ''' Acciones is built before InitializeComponent, and the conditional-format admin is added to
    ''' its tab only after the designer controls exist.
    ''' </summary>
    Sub New(ByVal miObjetoConsulta As BI.Consultas.ObjetoConsulta)
        Me.ObjetoConsulta = miObjetoConsulta
        Acciones = New AutoAcciones(Me, Me.ObjetoConsulta)
        InitializeComponent()
        If Me.ObjetoConsulta.FormatosCondicionales Is Nothing Then
            TabFormatoCondicional.Visible = False
        Else
            formatoCondicionalAdmin = New BingoListAdmin(Me.ObjetoConsulta.FormatosCondicionales)
            formatoCondicionalAdmin.TextoAyuda = "Utilice los formatos condicionales para resaltar valores mediante alertas semafóricas. Se aplicará el primer formato que cumpla la condición especificada."
            ' Reordering matters here because, as the help text says, the first format whose
            ' condition holds is the one applied.
            formatoCondicionalAdmin.PermitirReordenar = True
            TabFormatoCondicional.Controls.Add(formatoCondicionalAdmin)
        End If
    End Sub

    Sub SeleccionarFormatoNumero()
        SeleccionarAlAbrir = TabFormatoNumero
    End Sub

    Sub SeleccionarFormatoCondicional()
        SeleccionarAlAbrir = TabFormatoCondicional
    End Sub

    Sub SeleccionarFiltro()
        SeleccionarAlAbrir = TabFiltros
    End Sub
    ''' <summary>
    ''' The order of assignments matters. Setting chkAutoNombre or chkDescripcion raises AutoNombre
    ''' before the name and description are loaded. The Objeto assignment further down runs
    ''' AutoNombre again, so with auto-naming on, txtNombre ends up holding the object's name and
    ''' not the stored one.
    ''' </summary>
    Private Sub frmTabla_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Re-enabled on every load; the parent-panel check below may disable it again.
        chkDataInput.Enabled = True
        chkAutoNombre.Checked = Me.ObjetoConsulta.AutoNombre
        txtNombre.Text = Me.ObjetoConsulta.Nombre
        chkVisible.Checked = Me.ObjetoConsulta.Visible
        chkVisibleMax.Enabled = Not chkVisible.Checked
        ' Maximised visibility shows as checked whenever the column is visible, and is locked
        ' while chkVisible is checked, matching chkVisible_CheckedChanged.
        chkVisibleMax.Checked = Me.ObjetoConsulta.Visible Or Me.ObjetoConsulta.VisibleMaximizado
        chkPivotar.Checked = Me.ObjetoConsulta.Pivotar
        chkFiltrarObjeto.Checked = Me.ObjetoConsulta.FiltrarObjeto
        chkDescripcion.Checked = Me.ObjetoConsulta.Autodescripcion
        DataInput = Me.ObjetoConsulta.EsDataInput
        ' Objeto has not been assigned yet, so for a list type the PK radio is disabled here. The
        ' Objeto setter two steps later enables it again if the object supports it.
        TipoDataInput = Me.ObjetoConsulta.TipoDataInput
        txtLovDataInput.Text = Me.ObjetoConsulta.LovDataInput
        txtDescripcion.Text = Me.ObjetoConsulta.Descripcion
        Objeto = Me.ObjetoConsulta.Objeto
        txtAlias.Text = Me.ObjetoConsulta.CampoAlias
        chkTextoLargo.Checked = Me.ObjetoConsulta.EsTextoLargo
        EsFormula = Me.ObjetoConsulta.EsFormula
        txtFormula.Text = Me.ObjetoConsulta.FormulaHumana
        tvFiltrosColumna.ElementoPadre = Me.ObjetoConsulta.FiltrosConsulta
        panelFiltrosColumna.Panel.Controls.Add(tvFiltrosColumna)
        ' Both catalog trees are rooted at the same Objetos collection of the column's catalog.
        tvCatalogoFiltro.ElementoPadre = Me.ObjetoConsulta.Catalogo().Objetos
        tvCatalogoJerarquia.ElementoPadre = Me.ObjetoConsulta.Catalogo().Objetos
        panelCatalogoJerarquia.Panel.Controls.Add(tvCatalogoJerarquia)
        panelCatalogoFiltros.Panel.Controls.Add(tvCatalogoFiltro)
        tvFiltrosColumna.Dock = DockStyle.Fill
        tvCatalogoJerarquia.Dock = DockStyle.Fill
        tvCatalogoFiltro.Dock = DockStyle.Fill
        FormatoNumero.Formato = Me.ObjetoConsulta.Formato
        TabFormatoNumero.Controls.Add(FormatoNumero)
        FormatoNumero.Dock = System.Windows.Forms.DockStyle.Fill
        ObjetoConsultaVinculado = Me.ObjetoConsulta.ObjetoConsultaAsociado
        tvFiltrosColumna.AllowDrop = True
        chkTratarComoDimension.Checked = Me.ObjetoConsulta.TratarComoDimension
        If SeleccionarAlAbrir IsNot Nothing Then TabControl1.SelectedPage = SeleccionarAlAbrir
        Dim panel As BI.Aplicaciones.Panel = Me.ObjetoConsulta.Consulta.Consultas.PanelPadre
        ' Data input is allowed only when the query belongs to a panel whose HabilitarAcciones is
        ' set.
        If panel Is Nothing OrElse Not panel.HabilitarAcciones Then chkDataInput.Enabled = False
        BingoListBoxJerarquia = New BingoListBox(KryptonListBoxJerarquia)
        BingoListBoxJerarquia.ElementoPadre = Me.ObjetoConsulta.JerarquiasConsulta
        BingoListBoxJerarquia.PermitirReordenar = True
        BingoListBoxJerarquia.PermitirDrop = True

        ' For an Excel repository only the General and Filtros tabs are shown. The early Return
        ' skips the permission-based tab removal below.
        If Me.ObjetoConsulta.Repo.EsExcel Then
            TabFormatoCondicional.Visible = False
            TabFormatoNumero.Visible = False
            TabAvanzado.Visible = False
            TabJerarquia.Visible = False
            TabGeneral.Visible = True
            TabFiltros.Visible = True
            Return
        End If

        ' Tabs the user may not see are removed from the control, not hidden.
        ' PropiedadesFormatoColores has no matching tab in this list.
        If Not PropiedadesGeneral Then TabControl1.Pages.Remove(TabGeneral)
        If Not PropiedadesFormatoNumero Then TabControl1.Pages.Remove(TabFormatoNumero)
        If Not PropiedadesFormatoCondicional Then TabControl1.Pages.Remove(TabFormatoCondicional)
        If Not PropiedadesFiltros Then TabControl1.Pages.Remove(TabFiltros)
    End Sub

    ''' <summary>
    ''' Reads the checkbox; the setter also enables or disables the whole data-input panel.
    ''' </summary>
    Public Property DataInput() As Boolean
        Get
            Return chkDataInput.Checked
        End Get
        Set(Value As Boolean)
            chkDataInput.Checked = Value
            PanelDataInput.Enabled = Value
        End Set
    End Property
    ''' <summary>
    ''' Combines the combo and the radios. Index 0 gives Libre, index 2 gives PopupObjeto, and index
    ''' 1 gives one of the three list types, chosen by whichever radio is checked.
    ''' </summary>
    Public Property TipoDataInput() As TiposDataInput
        Get
            If comboModoDataInput.SelectedIndex = 0 Then
                Return BI.Consultas.TiposDataInput.Libre
            ElseIf comboModoDataInput.SelectedIndex = 1 Then
                If RadioLovObjeto.Checked Then
                    Return BI.Consultas.TiposDataInput.LOVObjeto
                ElseIf RadioLovObjetoPk.Checked Then
                    Return BI.Consultas.TiposDataInput.LOVObjetoPK
                Else
                    Return BI.Consultas.TiposDataInput.LOVLibre
                End If
            ElseIf comboModoDataInput.SelectedIndex = 2 Then
                Return BI.Consultas.TiposDataInput.PopupObjeto
            End If
        End Get
        Set(Value As TiposDataInput)
            ' Example: LOVLibre selects index 1, checks RadioLovLibre and enables txtLovDataInput
            ' and its label. PopupObjeto selects index 2 and forces RadioLovObjeto checked, with
            ' the other radios disabled.
            If Value = BI.Consultas.TiposDataInput.Libre Then
                comboModoDataInput.SelectedIndex = 0
                RadioLovObjeto.Enabled = False
                RadioLovLibre.Enabled = False
                RadioLovObjetoPk.Enabled = False
                txtLovDataInput.Enabled = False
                lblLOV.Enabled = False
            ElseIf Value = BI.Consultas.TiposDataInput.PopupObjeto Then
                comboModoDataInput.SelectedIndex = 2
                RadioLovObjeto.Enabled = True
                RadioLovObjeto.Checked = True
                RadioLovLibre.Enabled = False
                RadioLovObjetoPk.Enabled = False
                txtLovDataInput.Enabled = False
                lblLOV.Enabled = False
            Else
                comboModoDataInput.SelectedIndex = 1
                RadioLovObjeto.Enabled = True
                RadioLovLibre.Enabled = True
                RadioLovObjetoPk.Enabled = True
                txtLovDataInput.Enabled = True
                ' Assigning all three keeps exactly one radio checked for a list type; Libre
                ' and PopupObjeto never reach here.
                RadioLovObjeto.Checked = Value = BI.Consultas.TiposDataInput.LOVObjeto
                RadioLovLibre.Checked = Value = BI.Consultas.TiposDataInput.LOVLibre
                RadioLovObjetoPk.Checked = Value = BI.Consultas.TiposDataInput.LOVObjetoPK
                ' The PK option depends on the Objeto currently chosen in this form.
                RadioLovObjetoPk.Enabled = Objeto IsNot Nothing AndAlso Objeto.LovConPK
                txtLovDataInput.Enabled = RadioLovLibre.Checked
                lblLOV.Enabled = RadioLovLibre.Checked
            End If
        End Set
    End Property
    ''' <summary>
    ''' Switches between an object column and a formula column. Only formula columns can be treated
    ''' as a dimension; btnObjeto is left enabled in both modes.
    ''' </summary>
    Public Property EsFormula() As Boolean
        Get
            Return RadioFormula.Checked
        End Get
        Set(Value As Boolean)
            RadioFormula.Checked = Value
            RadioObjeto.Checked = Not Value
            txtObjeto.Enabled = Not Value
            btnObjeto.Enabled = ButtonEnabled.True
            chkTratarComoDimension.Enabled = Value
            txtFormula.Enabled = Value
            btnFormula.Enabled = Value
        End Set
    End Property
    Dim _Objeto As BI.Catalogos.Objeto
    Public Property Objeto() As BI.Catalogos.Objeto
        Get
            Return _Objeto
        End Get
        Set(Value As BI.Catalogos.Objeto)
            ' A null object disables the column-filter panel. A non-null one does not enable it
            ' here; btnObjeto_Click does that for indicators.
            _Objeto = Value
            If Value Is Nothing Then
                txtObjeto.Text = ""
                panelFiltrosColumna.Panel.Enabled = False
            Else
                txtObjeto.Text = Value.Nombre
            End If
            ' The PK option is reconsidered only in list mode (index 1), the only mode where that
            ' radio is user-selectable.
            If comboModoDataInput.SelectedIndex = 1 Then RadioLovObjetoPk.Enabled = Value IsNot Nothing AndAlso Value.LovConPK
            AutoNombre()
        End Set
    End Property

    ''' <summary>
    ''' While auto-naming is on, the name takes the object's displayed name. While auto-description
    ''' is on, the description takes the object's description, or is cleared when there is no
    ''' object. Each text box is locked while its auto flag is checked.
    ''' </summary>
    Public Sub AutoNombre()
        If chkAutoNombre.Checked Then txtNombre.Text = txtObjeto.Text
        If chkDescripcion.Checked Then
            If Objeto Is Nothing Then
                txtDescripcion.Text = ""
            Else
                txtDescripcion.Text = Objeto.Descripcion
            End If
        End If
        txtDescripcion.Enabled = Not chkDescripcion.Checked
        txtNombre.Enabled = Not chkAutoNombre.Checked
    End Sub

    ''' <summary>
    ''' Always returns True. The data-input type is read from the combo and radios at this moment,
    ''' and VisibleMaximizado is stored as true whenever Visible is.
    ''' </summary>
    Public Function Aceptar() As Boolean Implements Comun.IBingoForm.Aceptar
        Aceptar = True
        Me.ObjetoConsulta.Autodescripcion = chkDescripcion.Checked
        Me.ObjetoConsulta.AutoNombre = chkAutoNombre.Checked
        Me.ObjetoConsulta.Descripcion = txtDescripcion.Text
        Me.ObjetoConsulta.Nombre = txtNombre.Text
        Me.ObjetoConsulta.Visible = chkVisible.Checked
        Me.ObjetoConsulta.VisibleMaximizado = chkVisibleMax.Checked Or chkVisible.Checked
        Me.ObjetoConsulta.Pivotar = chkPivotar.Checked
        Me.ObjetoConsulta.EsTextoLargo = chkTextoLargo.Checked
        Me.ObjetoConsulta.EsFormula = EsFormula
        Me.ObjetoConsulta.FormulaHumana = txtFormula.Text
        Me.ObjetoConsulta.FiltrarObjeto = chkFiltrarObjeto.Checked
        Me.ObjetoConsulta.ObjetoConsultaAsociado = ObjetoConsultaVinculado
        Me.ObjetoConsulta.TratarComoDimension = chkTratarComoDimension.Checked
        Me.ObjetoConsulta.EsDataInput = chkDataInput.Checked
        Me.ObjetoConsulta.TipoDataInput = TipoDataInput
        Me.ObjetoConsulta.LovDataInput = txtLovDataInput.Text
        Me.ObjetoConsulta.Formato = FormatoNumero.Formato
        Me.ObjetoConsulta.Objeto = Objeto

        Return True
    End Function

    Public Sub Cancelar() Implements Comun.IBingoForm.Cancelar
    End Sub

    Dim _ObjetoConsultaVinculado As BI.Consultas.ObjetoConsulta
    ''' <summary>
    ''' Linked column in another panel; the setter keeps its name shown in the read-only text box.
    ''' </summary>
    Private Property ObjetoConsultaVinculado() As BI.Consultas.ObjetoConsulta
        Get
            Return _ObjetoConsultaVinculado
        End Get
        Set(Value As BI.Consultas.ObjetoConsulta)
            _ObjetoConsultaVinculado = Value
            If Value Is Nothing Then
                txtObjetoConsultaVinculado.Text = ""
            Else
                txtObjetoConsultaVinculado.Text = Value.Nombre
            End If
        End Set
    End Property

    ''' <summary>
    ''' Needs a parent panel, because the choices come from every panel of that panel's report. The
    ''' current link is passed as the initial selection and is replaced only when the selector
    ''' reports a choice.
    ''' </summary>
    Private Sub btnObjetoVinculado_Click(sender As System.Object, e As System.EventArgs) Handles btnObjetoVinculado.Click
        Dim panel As BI.Aplicaciones.Panel
        Dim seleccionador As Comun.Seleccionador

        panel = ObjetoConsulta.Consulta.Consultas.PanelPadre
        If panel Is Nothing Then Exit Sub
        seleccionador = New Comun.Seleccionador(TiposBase.ObjetoConsulta)
        seleccionador.FijarTitulos("Objetos", "Seleccione el objeto con el que se vinculará esta columna.")
        seleccionador.AdmitirCarpetas = False
        If seleccionador.SeleccionarObjetoConsulta(panel.Informe.Paneles, ObjetoConsultaVinculado) Then ObjetoConsultaVinculado = DirectCast(seleccionador.ElementoSeleccionado, BI.Consultas.ObjetoConsulta)
    End Sub

    ''' <summary>
    ''' Without a catalog the user is warned and column filters are disabled. With Ctrl held and an
    ''' object already chosen, the object's own properties open, subject to its permission check.
    ''' Otherwise a selector over the catalog's objects is shown, and it allows no null choice.
    ''' </summary>
    Private Sub btnObjeto_Click(sender As System.Object, e As System.EventArgs) Handles btnObjeto.Click
        Dim catalogo As BI.Catalogos.Catalogo
        Dim seleccionador As Comun.Seleccionador
        Dim nuevoObjeto As BI.Catalogos.Objeto
        Dim uiObjeto As UIObjeto
        catalogo = ObjetoConsulta.Consulta.Catalogo

        If catalogo Is Nothing Then
            Box.MensajeExclamativo("No existe ningún catálogo origen seleccionado")
            panelFiltrosColumna.Panel.Enabled = False
            Exit Sub
        End If

        If My.Computer.Keyboard.CtrlKeyDown And Objeto IsNot Nothing Then
            uiObjeto = DirectCast(Objeto.UI, UIObjeto)
            If uiObjeto.TengoPermiso(AddressOf uiObjeto.AbrirPropiedades) Then uiObjeto.AbrirPropiedades()
        Else
            seleccionador = New Comun.Seleccionador(TiposBase.Objeto)
            seleccionador.FijarTitulos("Objetos", "Seleccione un objeto de la lista")
            seleccionador.AdmitirCarpetas = False
            seleccionador.AdmitirNulo = False

            If seleccionador.Seleccionar(catalogo.Objetos, Objeto) Then
                nuevoObjeto = DirectCast(seleccionador.ElementoSeleccionado, BI.Catalogos.Objeto)
                Objeto = nuevoObjeto
                ' Column filters are enabled only when the chosen object is an indicator.
                panelFiltrosColumna.Panel.Enabled = nuevoObjeto.EsIndicador

            End If
        End If

    End Sub

    Private Sub chkAutoNombre_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkAutoNombre.CheckedChanged
        AutoNombre()
    End Sub

    Private Sub chkDescripcion_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkDescripcion.CheckedChanged
        AutoNombre()
    End Sub

    Private Sub RadioObjeto_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioObjeto.CheckedChanged
        EsFormula = Not RadioObjeto.Checked
    End Sub

    Private Sub RadioFormula_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioFormula.CheckedChanged
        EsFormula = RadioFormula.Checked
    End Sub

    ''' <summary>
    ''' The new format is added to the column's collection first and removed again if its properties
    ''' dialog is not accepted.
    ''' </summary>
    Private Sub btnNuevoFormatoCondicional_Click(sender As Object, e As EventArgs) Handles formatoCondicionalAdmin.NuevoElemento
        Dim nuevoFormatoCondicional As FormatoCondicional

        If ObjetoConsulta.FormatosCondicionales Is Nothing Then Exit Sub
        nuevoFormatoCondicional = ObjetoConsulta.FormatosCondicionales.NuevoFormatoCondicional()

        If Not nuevoFormatoCondicional.UI.AbrirPropiedades Then nuevoFormatoCondicional.EliminaElemento()
    End Sub

    ''' <summary>
    ''' The formula dialog works on the column itself; its FormulaHumana is read back into the text
    ''' box after the dialog closes.
    ''' </summary>
    Private Sub btnFormula_Click(sender As System.Object, e As System.EventArgs) Handles btnFormula.Click
        Using frm As New FrmFormula(Me.ObjetoConsulta)
            FrmBasico.Abrir(frm, ObjetoConsulta)
            txtFormula.Text = Me.ObjetoConsulta.FormulaHumana
        End Using
    End Sub

    ''' <summary>
    ''' The getter asks Acciones about the name passed, which must match the property name;
    ''' assignments are ignored.
    ''' </summary>
    <Accion("Propiedades filtros")>
    <SiempreOculto>
    Public Property PropiedadesFiltros() As Boolean
        Get
            Return Acciones.EsVisible("PropiedadesFiltros")
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    <Accion("Propiedades general")>
    <SiempreOculto>
    Public Property PropiedadesGeneral() As Boolean
        Get
            Return Acciones.EsVisible("PropiedadesGeneral")
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    <Accion("Propiedades formato condicional")>
    <SiempreOculto>
    Public Property PropiedadesFormatoCondicional() As Boolean
        Get
            Return Acciones.EsVisible("PropiedadesFormatoCondicional")
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    <Accion("Propiedades formato número")>
    <SiempreOculto>
    Public Property PropiedadesFormatoNumero() As Boolean
        Get
            Return Acciones.EsVisible("PropiedadesFormatoNumero")
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property
    ''' <summary>
    ''' Queried like the others, but Load removes no tab for it.
    ''' </summary>
    <Accion("Propiedades formato colores")>
    <SiempreOculto>
    Public Property PropiedadesFormatoColores() As Boolean
        Get
            Return Acciones.EsVisible("PropiedadesFormatoColores")
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Assigning TipoDataInput to itself reads the type from the current combo and radio state and
    ''' then runs the setter's enabling rules. For example, moving the combo to index 1 enables the
    ''' list radios.
    ''' </summary>
    Private Sub comboModoDataInput_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles comboModoDataInput.SelectedIndexChanged
        TipoDataInput = TipoDataInput
    End Sub

    ''' <summary>
    ''' Handles all three list radios, so changing any of them re-derives the type and re-applies
    ''' which controls are enabled.
    ''' </summary>
    Private Sub RadioLibre_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioLovLibre.CheckedChanged, RadioLovObjeto.CheckedChanged, RadioLovObjetoPk.CheckedChanged
        TipoDataInput = TipoDataInput
    End Sub

    ''' <summary>
    ''' Goes through the property so PanelDataInput follows the checkbox.
    ''' </summary>
    Private Sub chkDataInput_CheckedChanged_1(sender As System.Object, e As System.EventArgs) Handles chkDataInput.CheckedChanged
        DataInput = chkDataInput.Checked
    End Sub

    Private Sub chkVisibleMax_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkVisibleMax.CheckedChanged
    End Sub

    ''' <summary>
    ''' Checking Visible also checks and locks the maximised option; unchecking it unchecks and
    ''' unlocks that option.
    ''' </summary>
    Private Sub chkVisible_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkVisible.CheckedChanged
        chkVisibleMax.Enabled = Not chkVisible.Checked
        chkVisibleMax.Checked = chkVisible.Checked
    End Sub

    Private Sub SplitContainer1_Panel1_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs)
    End Sub

    Private Sub chkFiltrarObjeto_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkFiltrarObjeto.CheckedChanged

    End Sub
End Class
End Namespace
