' Builds a WinForms property dialog for one panel. The constructor takes the panel, the Load
' handler copies its settings into the controls and embeds a query editor for its main query, and
' Aceptar writes the control values back and returns the embedded editor's result. Several
' settings are exposed as properties that read and write a group of controls, so Load and Aceptar
' stay symmetric. Data input flags and catalog changes are written to the model before Aceptar:
' the flags on tab changes, the catalog in btnCatalogo_Click.
Imports Sydadex.UI.Comun
Imports Sydadex.UI.Controles
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Core
Imports Sydadex.BI.Consultas

Namespace Aplicaciones
<AttMetaClase([TiposBase].SeleccionadorPaneles), attBingoForm([TiposBase].SeleccionadorPaneles, "Propiedades panel", "Defina la consulta y el resto de características de este panel.")>
Friend Class FrmPanelBase
    Implements IBingoForm
    ''' <summary>
    ''' The panel being edited. Load reads from it and Aceptar writes to it; the constructor ensures
    ''' it is never Nothing.
    ''' </summary>
    Private PanelBase As Panel
    Private Acciones As AutoAcciones
    ''' <summary>
    ''' Created in Load and Nothing before it; CatalogoSeleccionado's setter and Aceptar call into
    ''' it.
    ''' </summary>
    Private frmConsulta1 As Consultas.FrmConsulta

    ''' <summary>
    ''' PanelBase is assigned before AutoAcciones is built, and Acciones is created only after the
    ''' designer controls exist.
    ''' </summary>
    Friend Sub New(ByVal c As Panel)
        MyBase.New()
        If (c Is Nothing) Then Throw New System.ArgumentNullException(NameOf(c))
        PanelBase = c

        'Llamada necesaria para el diseñador.
        InitializeComponent()
        Acciones = New AutoAcciones(Me, PanelBase)
    End Sub

    ''' <summary>
    ''' Declared WithEvents so Consulta_NombreCambiado fires once Load assigns the main query here.
    ''' </summary>
    Private WithEvents Consulta As Consulta

    Private Sub frmConsulta_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Consulta = PanelBase.ConsultaPrincipal

        txtDescConsulta.Text = PanelBase.Descripcion
        txtTitulo.Text = PanelBase.Nombre

        frmConsulta1 = New Consultas.FrmConsulta(PanelBase.ConsultaPrincipal)
        frmConsulta1.Dock = DockStyle.Fill
        Me.PanelConsulta.Controls.Add(frmConsulta1)

        chkAutonombre.Checked = PanelBase.Autonombre
        chkAutoActualizar.Checked = PanelBase.Autoactualizar

        Me.TratamientoCambios = PanelBase.TipoTratamientoCambios
        Me.CatalogoSeleccionado = PanelBase.Catalogo
        udMaximo.Value = PanelBase.MaxSeleccion
        udMinimo.Value = PanelBase.MinSeleccion

        Dim blaccionesPadre As New BingoListBox(KryptonListBoxAcciones)
        blaccionesPadre.ElementoPadre = PanelBase.AccionesPanel
        blaccionesPadre.PermitirReordenar = True

        'TABS de control del panel.
        Me.HabilitarAcciones = PanelBase.HabilitarAcciones
        chkAnadir.Checked = PanelBase.PermitirInsert
        chkEliminar.Checked = PanelBase.PermitirDelete
        chkActualizarPanel.Checked = PanelBase.ActualizarPanel
        ' The OtroPanel setter also checks chkOtroPanel when a panel is given and fills
        ' txtOtroPanel with its name.
        Me.OtroPanel = PanelBase.ActualizarOtroPanel

        'Ocultamos la pestaña de propiedades si no disponemos de acceso
        If (Not (PropiedadesGeneral) Or Not (PropiedadesConsulta)) Then
            Me.tabPages1.Pages.Remove(TabDefinicion)
        End If

        chkPermitirOrdenacion.Checked = PanelBase.PermitirOrdenacion
        chkBloquearPanel.Checked = PanelBase.PanelBloqueado

        UIHelpers.CargarComboEnum(cboColumnas, GetType(TipoTamanyoColumna), CInt(PanelBase.TipoTamanyoColumna))

        'Links
        Me.txtTextoBoton.Text = PanelBase.TextoAccion
        Me.txtMensaje.Text = PanelBase.MensajeAccion
        chkMostrarMensaje.Checked = PanelBase.MostrarMensajeAccion
        chkActualizarInforme.Checked = PanelBase.ActualizarInforme

        ' CheckedChanged only fires on a change, so the message box's initial enabled state is set
        ' here directly.
        txtMensaje.Enabled = chkMostrarMensaje.Checked

        TabAcciones.Visible = PanelBase.AplicacionEfectiva.MostrarDatainput

        Me.chkOcultarFiltros.Checked = PanelBase.OcultarIconoFiltros
        Me.chkMostrarTodos.Checked = PanelBase.ConsultaPrincipal.MostrarTodos

    End Sub

    ''' <summary>
    ''' Keeps the title in step with the query name while auto-naming is on.
    ''' </summary>
    Private Sub Consulta_NombreCambiado() Handles Consulta.NombreCambiado
        If Me.chkAutonombre.Checked Then
            txtTitulo.Text = Me.Consulta.Nombre
        End If
    End Sub

    ''' <summary>
    ''' Three checkboxes encode one value. The getter tests Aceptar first, then Descartar, and
    ''' otherwise falls back to Preguntar. For example, if neither of the first two is checked, the
    ''' result is Preguntar.
    ''' </summary>
    Public Property TratamientoCambios() As TiposTratamientoCambios
        Get
            If cboAceptarCambios.Checked Then
                Return TiposTratamientoCambios.Aceptar
            ElseIf cboDescartarCambios.Checked Then
                Return TiposTratamientoCambios.Descartar
            Else
                Return TiposTratamientoCambios.Preguntar
            End If
        End Get
        Set(ByVal value As TiposTratamientoCambios)
            If value = TiposTratamientoCambios.Aceptar Then
                cboAceptarCambios.Checked = True
            ElseIf value = TiposTratamientoCambios.Descartar Then
                cboDescartarCambios.Checked = True
            Else
                ' Any value other than Aceptar or Descartar checks the Preguntar box.
                cboPreguntar.Checked = True
            End If
        End Set
    End Property

    ''' <summary>
    ''' Backing field for OtroPanel. It keeps the last chosen panel even when chkOtroPanel is
    ''' unchecked, and btnOtroPanel_Click offers it as the current choice.
    ''' </summary>
    Dim _OtroPanel As Panel
    Public Property OtroPanel() As Panel
        Get
            ' Unchecking the box makes Aceptar store Nothing in ActualizarOtroPanel without
            ' forgetting _OtroPanel.
            If (Me.chkOtroPanel.Checked) Then
                Return _OtroPanel
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As Panel)
            _OtroPanel = value
            Me.chkOtroPanel.Checked = (Not (value Is Nothing))

            If (value Is Nothing) Then
                Me.txtOtroPanel.Text = ""
            Else
                Me.txtOtroPanel.Text = value.Nombre
            End If
        End Set
    End Property

    Dim _CatalogoSeleccionado As Catalogo
    Public Property CatalogoSeleccionado() As Catalogo
        Get
            Return _CatalogoSeleccionado
        End Get
        Set(ByVal value As Catalogo)
            _CatalogoSeleccionado = value
            ' Besides storing the value, the setter passes the catalog to the query editor and
            ' shows its name, or an empty box for Nothing.
            Me.frmConsulta1.SeleccionarCatalogo(value)

            If (value Is Nothing) Then
                Me.txtCatalogo.Text = ""
            Else
                Me.txtCatalogo.Text = value.Nombre
            End If
        End Set
    End Property

    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar
        'Aceptamos data input columns
        AceptarDataInputColumns()

        PanelBase.Autonombre = chkAutonombre.Checked
        PanelBase.Nombre = Me.txtTitulo.Text
        PanelBase.Descripcion = Me.txtDescConsulta.Text

        PanelBase.Autoactualizar = Me.chkAutoActualizar.Checked
        PanelBase.TipoTratamientoCambios = Me.TratamientoCambios
        PanelBase.MaxSeleccion = udMaximo.Value
        PanelBase.MinSeleccion = udMinimo.Value

        'TABS de control del panel.
        PanelBase.HabilitarAcciones = Me.HabilitarAcciones
        PanelBase.PermitirInsert = chkAnadir.Checked
        PanelBase.PermitirDelete = chkEliminar.Checked
        PanelBase.ActualizarPanel = chkActualizarPanel.Checked
        PanelBase.ActualizarOtroPanel = Me.OtroPanel

        PanelBase.PermitirOrdenacion = chkPermitirOrdenacion.Checked
        PanelBase.PanelBloqueado = chkBloquearPanel.Checked
        ' The combo text must be a member name of TipoTamanyoColumna; Enum.Parse throws
        ' ArgumentException otherwise.
        PanelBase.TipoTamanyoColumna = [Enum].Parse(GetType(TipoTamanyoColumna), cboColumnas.Text)


        'Links
        PanelBase.TextoAccion = txtTextoBoton.Text
        PanelBase.MensajeAccion = txtMensaje.Text
        PanelBase.MostrarMensajeAccion = chkMostrarMensaje.Checked
        PanelBase.ActualizarInforme = chkActualizarInforme.Checked
        PanelBase.OcultarIconoFiltros = chkOcultarFiltros.Checked
        PanelBase.ConsultaPrincipal.MostrarTodos = chkMostrarTodos.Checked

        ' The panel fields above are written whatever this returns. The result reports only the
        ' embedded query editor's acceptance.
        Return Me.frmConsulta1.Aceptar
    End Function

    Private Sub tabPages1_SelectedPageChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabPages1.SelectedPageChanged
        ' Moving to any tab other than the actions tab writes the data input checks back to the
        ' query and empties the list, so later moves write nothing stale. Entering the actions
        ' tab rebuilds the list from the query's current flags.
        If Me.tabPages1.SelectedPage IsNot TabAcciones Then

            'Aceptamos data input columns
            AceptarDataInputColumns()
            KryptonCheckedListBoxDataInput.Items.Clear()

        ElseIf Me.tabPages1.SelectedPage Is TabAcciones Then

            'Cargar lista hojas datainput columns
            KryptonCheckedListBoxDataInput.Items.Clear()
            If Not Me.Consulta Is Nothing Then

                ' Each query object gets one item, and its check mirrors the object's current
                ' EsDataInput flag.
                For Each o As ObjetoConsulta In Consulta.ObjetosConsulta

                    Dim l As New BingoListItem(KryptonCheckedListBoxDataInput, o)
                    KryptonCheckedListBoxDataInput.Items.Add(l)
                    l.Checked = o.EsDataInput
                Next

            End If

        End If
    End Sub

    ''' <summary>
    ''' Copies each item's check onto its query object. When the list is empty, as it is after
    ''' leaving the actions tab, nothing changes.
    ''' </summary>
    Public Sub AceptarDataInputColumns()
        For Each l As BingoListItem In Me.KryptonCheckedListBoxDataInput.Items
            CType(l.Elemento, ObjetoConsulta).EsDataInput = l.Checked
        Next
    End Sub


    ''' <summary>
    ''' Nothing to undo here: control values reach the panel only in Aceptar, apart from the catalog
    ''' choice and the data input flags written earlier.
    ''' </summary>
    Public Sub Cancelar() Implements IBingoForm.Cancelar

    End Sub


    Private Sub btnCatalogo_Click(sender As Object, e As System.EventArgs) Handles btnCatalogo.Click
        Dim s As New Comun.Seleccionador([TiposBase].SeleccionadorCatalogos)
        s.FijarTitulos("Catálogos", "Seleccione un catálogo de la lista")

        ' Nothing happens if the selection is cancelled, returns Nothing or picks the current
        ' catalog.
        If s.SeleccionarDeLista(Me.PanelBase.Repo.Catalogos, Me.PanelBase.Catalogo) Then
            If (Not s.ElementoSeleccionado Is Nothing) Then

                If s.ElementoSeleccionado IsNot Me.CatalogoSeleccionado Then

                    ' Changing catalog empties the main query's columns, orderings and filters, so
                    ' the query starts empty for the new catalog.
                    Me.PanelBase.ConsultaPrincipal.ObjetosConsulta.EliminaHijos()
                    Me.PanelBase.ConsultaPrincipal.OrdenacionesConsulta.EliminaHijos()
                    Me.PanelBase.ConsultaPrincipal.FiltrosConsulta.EliminaHijos()

                    ' The panel's catalog is set immediately, not deferred to Aceptar; the next
                    ' line then syncs the editor and text box.
                    Me.PanelBase.Catalogo = CType(s.ElementoSeleccionado, Catalogo)
                    Me.CatalogoSeleccionado = s.ElementoSeleccionado

                End If
            End If
        End If
    End Sub

    <AccionAttribute("Propiedades general", 0)> _
    <SiempreOculto()> _
    Public Property PropiedadesGeneral() As Boolean
        Get
            ' Read-only in effect: the getter asks Acciones whether the named action is visible,
            ' and the setter ignores its value.
            Return Acciones.EsVisible("PropiedadesGeneral")
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    <AccionAttribute("Propiedades consulta", 0)> _
    <SiempreOculto()> _
    Public Property PropiedadesConsulta() As Boolean
        Get
            Return Acciones.EsVisible("PropiedadesConsulta")
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Property HabilitarAcciones() As Boolean
        Get
            Return Me.chkAcciones.Checked
        End Get
        Set(ByVal value As Boolean)
            Me.chkAcciones.Checked = value
            ' The group of action options is enabled or disabled together with the checkbox.
            Me.PanelGrupoAcciones.Enabled = value
        End Set
    End Property

    ''' <summary>
    ''' Any of the four checkboxes re-applies chkAcciones' state, which keeps PanelGrupoAcciones
    ''' enabled only while chkAcciones is checked.
    ''' </summary>
    Private Sub chkAcciones_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkAnadir.CheckedChanged, chkAcciones.CheckedChanged, chkEliminar.CheckedChanged, CheckBox1.CheckedChanged
        Me.HabilitarAcciones = chkAcciones.Checked
    End Sub

    Private Sub btnOtroPanel_Click(sender As Object, e As System.EventArgs) Handles btnOtroPanel.Click
        Dim s As New Comun.Seleccionador([TiposBase].SeleccionadorPaneles)
        s.FijarTitulos("Seleccione un panel")
        ' Folders are excluded, so only a panel from the report can be chosen.
        s.AdmitirCarpetas = False
        If s.Seleccionar(Me.PanelBase.Informe.Paneles, Me._OtroPanel) Then
            ' A non-Nothing choice also checks chkOtroPanel through the property setter.
            Me.OtroPanel = s.ElementoSeleccionado
        End If
    End Sub

    Private Sub chkAutonombre_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkAutonombre.CheckedChanged
        ' While auto-naming is on, the title cannot be edited and is taken from the query name.
        txtTitulo.Enabled = Not chkAutonombre.Checked

        If chkAutonombre.Checked Then
            txtTitulo.Text = Me.Consulta.Nombre
        End If
    End Sub

    Private Sub chkMostrarMensaje_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkMostrarMensaje.CheckedChanged
        txtMensaje.Enabled = chkMostrarMensaje.Checked
    End Sub

End Class
End Namespace
