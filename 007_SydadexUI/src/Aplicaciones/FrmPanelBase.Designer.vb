Namespace Aplicaciones
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmPanelBase
    Inherits UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPanelBase))
        Me.tabPages1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.TabDefinicion = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.PanelConsulta = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.Label1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtTitulo = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.chkAutonombre = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.TabAvanzado = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.Label2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtDescConsulta = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.udMaximo = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.udMinimo = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.txtCatalogo = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnCatalogo = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.Label3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cboColumnas = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chkOcultarFiltros = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkMostrarTodos = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkPermitirOrdenacion = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkBloquearPanel = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkAutoActualizar = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TabAcciones = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.PanelGrupoAcciones = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonCheckedListBoxDataInput = New ComponentFactory.Krypton.Toolkit.KryptonCheckedListBox()
        Me.KryptonListBoxAcciones = New ComponentFactory.Krypton.Toolkit.KryptonListBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtTextoBoton = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.GroupBox3 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.cboPreguntar = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.cboDescartarCambios = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.cboAceptarCambios = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.GroupBox2 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.CheckBox1 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkEliminar = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkAnadir = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.GroupBox1 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.txtMensaje = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtOtroPanel = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnOtroPanel = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.chkOtroPanel = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkMostrarMensaje = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkActualizarInforme = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkActualizarPanel = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.Label5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chkAcciones = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        CType(Me.tabPages1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPages1.SuspendLayout()
        CType(Me.TabDefinicion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDefinicion.SuspendLayout()
        CType(Me.PanelConsulta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabAvanzado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAvanzado.SuspendLayout()
        CType(Me.cboColumnas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabAcciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAcciones.SuspendLayout()
        CType(Me.PanelGrupoAcciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelGrupoAcciones.SuspendLayout()
        CType(Me.GroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBox3.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.Panel.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.GroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBox2.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.Panel.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.GroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBox1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.Panel.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabPages1
        '
        Me.tabPages1.AllowPageReorder = False
        Me.tabPages1.AllowTabFocus = False
        Me.tabPages1.Bar.BarOrientation = ComponentFactory.Krypton.Toolkit.VisualOrientation.Left
        Me.tabPages1.Bar.ItemOrientation = ComponentFactory.Krypton.Toolkit.ButtonOrientation.FixedTop
        Me.tabPages1.Bar.TabStyle = ComponentFactory.Krypton.Toolkit.TabStyle.StandardProfile
        Me.tabPages1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.tabPages1.Button.ContextButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        resources.ApplyResources(Me.tabPages1, "tabPages1")
        Me.tabPages1.Name = "tabPages1"
        Me.tabPages1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.TabDefinicion, Me.TabAvanzado, Me.TabAcciones})
        Me.tabPages1.SelectedIndex = 1
        '
        'TabDefinicion
        '
        Me.TabDefinicion.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabDefinicion.Controls.Add(Me.PanelConsulta)
        Me.TabDefinicion.Controls.Add(Me.Label1)
        Me.TabDefinicion.Controls.Add(Me.txtTitulo)
        Me.TabDefinicion.Controls.Add(Me.chkAutonombre)
        Me.TabDefinicion.Flags = 65534
        Me.TabDefinicion.LastVisibleSet = True
        resources.ApplyResources(Me.TabDefinicion, "TabDefinicion")
        Me.TabDefinicion.Name = "TabDefinicion"
        Me.TabDefinicion.UniqueName = "E12E9C681ED04AA98995FBEB7A4AFBB1"
        '
        'PanelConsulta
        '
        resources.ApplyResources(Me.PanelConsulta, "PanelConsulta")
        Me.PanelConsulta.Name = "PanelConsulta"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.Label1.Values.Text = resources.GetString("Label1.Values.Text")
        '
        'txtTitulo
        '
        resources.ApplyResources(Me.txtTitulo, "txtTitulo")
        Me.txtTitulo.Name = "txtTitulo"
        '
        'chkAutonombre
        '
        resources.ApplyResources(Me.chkAutonombre, "chkAutonombre")
        Me.chkAutonombre.Name = "chkAutonombre"
        Me.chkAutonombre.Values.Text = resources.GetString("chkAutonombre.Values.Text")
        '
        'TabAvanzado
        '
        Me.TabAvanzado.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabAvanzado.Controls.Add(Me.Label2)
        Me.TabAvanzado.Controls.Add(Me.txtDescConsulta)
        Me.TabAvanzado.Controls.Add(Me.udMaximo)
        Me.TabAvanzado.Controls.Add(Me.udMinimo)
        Me.TabAvanzado.Controls.Add(Me.txtCatalogo)
        Me.TabAvanzado.Controls.Add(Me.Label3)
        Me.TabAvanzado.Controls.Add(Me.cboColumnas)
        Me.TabAvanzado.Controls.Add(Me.KryptonLabel1)
        Me.TabAvanzado.Controls.Add(Me.chkOcultarFiltros)
        Me.TabAvanzado.Controls.Add(Me.chkMostrarTodos)
        Me.TabAvanzado.Controls.Add(Me.chkPermitirOrdenacion)
        Me.TabAvanzado.Controls.Add(Me.chkBloquearPanel)
        Me.TabAvanzado.Controls.Add(Me.chkAutoActualizar)
        Me.TabAvanzado.Controls.Add(Me.KryptonLabel2)
        Me.TabAvanzado.Controls.Add(Me.Label11)
        Me.TabAvanzado.Controls.Add(Me.Label10)
        Me.TabAvanzado.Flags = 65534
        Me.TabAvanzado.LastVisibleSet = True
        resources.ApplyResources(Me.TabAvanzado, "TabAvanzado")
        Me.TabAvanzado.Name = "TabAvanzado"
        Me.TabAvanzado.UniqueName = "92499E9955C849F6809C833A00B7A6CF"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.Label2.Values.Text = resources.GetString("Label2.Values.Text")
        '
        'txtDescConsulta
        '
        resources.ApplyResources(Me.txtDescConsulta, "txtDescConsulta")
        Me.txtDescConsulta.Name = "txtDescConsulta"
        '
        'udMaximo
        '
        resources.ApplyResources(Me.udMaximo, "udMaximo")
        Me.udMaximo.Name = "udMaximo"
        '
        'udMinimo
        '
        resources.ApplyResources(Me.udMinimo, "udMinimo")
        Me.udMinimo.Name = "udMinimo"
        '
        'txtCatalogo
        '
        Me.txtCatalogo.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnCatalogo})
        resources.ApplyResources(Me.txtCatalogo, "txtCatalogo")
        Me.txtCatalogo.Name = "txtCatalogo"
        Me.txtCatalogo.ReadOnly = True
        '
        'btnCatalogo
        '
        Me.btnCatalogo.Image = Global.Sydadex.UI.My.Resources.Resources.btnEdit
        Me.btnCatalogo.UniqueName = "82C45D9044DF4E058EA27BB5F4D5798A"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.Label3.Values.Text = resources.GetString("Label3.Values.Text")
        '
        'cboColumnas
        '
        Me.cboColumnas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboColumnas.DropDownWidth = 177
        resources.ApplyResources(Me.cboColumnas, "cboColumnas")
        Me.cboColumnas.Name = "cboColumnas"
        '
        'KryptonLabel1
        '
        resources.ApplyResources(Me.KryptonLabel1, "KryptonLabel1")
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Values.Text = resources.GetString("KryptonLabel1.Values.Text")
        '
        'chkOcultarFiltros
        '
        resources.ApplyResources(Me.chkOcultarFiltros, "chkOcultarFiltros")
        Me.chkOcultarFiltros.Name = "chkOcultarFiltros"
        Me.chkOcultarFiltros.Values.Text = resources.GetString("chkOcultarFiltros.Values.Text")
        '
        'chkMostrarTodos
        '
        resources.ApplyResources(Me.chkMostrarTodos, "chkMostrarTodos")
        Me.chkMostrarTodos.Name = "chkMostrarTodos"
        Me.chkMostrarTodos.ThreeState = True
        Me.chkMostrarTodos.Values.Text = resources.GetString("chkMostrarTodos.Values.Text")
        '
        'chkPermitirOrdenacion
        '
        resources.ApplyResources(Me.chkPermitirOrdenacion, "chkPermitirOrdenacion")
        Me.chkPermitirOrdenacion.Name = "chkPermitirOrdenacion"
        Me.chkPermitirOrdenacion.Values.Text = resources.GetString("chkPermitirOrdenacion.Values.Text")
        '
        'chkBloquearPanel
        '
        resources.ApplyResources(Me.chkBloquearPanel, "chkBloquearPanel")
        Me.chkBloquearPanel.Name = "chkBloquearPanel"
        Me.chkBloquearPanel.Values.Text = resources.GetString("chkBloquearPanel.Values.Text")
        '
        'chkAutoActualizar
        '
        resources.ApplyResources(Me.chkAutoActualizar, "chkAutoActualizar")
        Me.chkAutoActualizar.Name = "chkAutoActualizar"
        Me.chkAutoActualizar.Values.Text = resources.GetString("chkAutoActualizar.Values.Text")
        '
        'KryptonLabel2
        '
        resources.ApplyResources(Me.KryptonLabel2, "KryptonLabel2")
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Values.Text = resources.GetString("KryptonLabel2.Values.Text")
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        Me.Label11.Values.Text = resources.GetString("Label11.Values.Text")
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        Me.Label10.Values.Text = resources.GetString("Label10.Values.Text")
        '
        'TabAcciones
        '
        Me.TabAcciones.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabAcciones.Controls.Add(Me.PanelGrupoAcciones)
        Me.TabAcciones.Controls.Add(Me.chkAcciones)
        Me.TabAcciones.Flags = 65534
        Me.TabAcciones.LastVisibleSet = True
        resources.ApplyResources(Me.TabAcciones, "TabAcciones")
        Me.TabAcciones.Name = "TabAcciones"
        Me.TabAcciones.UniqueName = "A0827254FF2244476A8EEC3A37577363"
        '
        'PanelGrupoAcciones
        '
        resources.ApplyResources(Me.PanelGrupoAcciones, "PanelGrupoAcciones")
        Me.PanelGrupoAcciones.Controls.Add(Me.KryptonCheckedListBoxDataInput)
        Me.PanelGrupoAcciones.Controls.Add(Me.KryptonListBoxAcciones)
        Me.PanelGrupoAcciones.Controls.Add(Me.KryptonLabel3)
        Me.PanelGrupoAcciones.Controls.Add(Me.txtTextoBoton)
        Me.PanelGrupoAcciones.Controls.Add(Me.GroupBox3)
        Me.PanelGrupoAcciones.Controls.Add(Me.GroupBox2)
        Me.PanelGrupoAcciones.Controls.Add(Me.GroupBox1)
        Me.PanelGrupoAcciones.Controls.Add(Me.Label5)
        Me.PanelGrupoAcciones.Controls.Add(Me.Label4)
        Me.PanelGrupoAcciones.Name = "PanelGrupoAcciones"
        Me.PanelGrupoAcciones.PanelBackStyle = CType(60, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        '
        'KryptonCheckedListBoxDataInput
        '
        resources.ApplyResources(Me.KryptonCheckedListBoxDataInput, "KryptonCheckedListBoxDataInput")
        Me.KryptonCheckedListBoxDataInput.Name = "KryptonCheckedListBoxDataInput"
        '
        'KryptonListBoxAcciones
        '
        resources.ApplyResources(Me.KryptonListBoxAcciones, "KryptonListBoxAcciones")
        Me.KryptonListBoxAcciones.Name = "KryptonListBoxAcciones"
        '
        'KryptonLabel3
        '
        resources.ApplyResources(Me.KryptonLabel3, "KryptonLabel3")
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Values.Text = resources.GetString("KryptonLabel3.Values.Text")
        '
        'txtTextoBoton
        '
        resources.ApplyResources(Me.txtTextoBoton, "txtTextoBoton")
        Me.txtTextoBoton.Name = "txtTextoBoton"
        '
        'GroupBox3
        '
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        '
        'GroupBox3.Panel
        '
        Me.GroupBox3.Panel.Controls.Add(Me.cboPreguntar)
        Me.GroupBox3.Panel.Controls.Add(Me.cboDescartarCambios)
        Me.GroupBox3.Panel.Controls.Add(Me.cboAceptarCambios)
        Me.GroupBox3.Values.Heading = resources.GetString("GroupBox3.Values.Heading")
        '
        'cboPreguntar
        '
        resources.ApplyResources(Me.cboPreguntar, "cboPreguntar")
        Me.cboPreguntar.Name = "cboPreguntar"
        Me.cboPreguntar.Values.Text = resources.GetString("cboPreguntar.Values.Text")
        '
        'cboDescartarCambios
        '
        resources.ApplyResources(Me.cboDescartarCambios, "cboDescartarCambios")
        Me.cboDescartarCambios.Name = "cboDescartarCambios"
        Me.cboDescartarCambios.Values.Text = resources.GetString("cboDescartarCambios.Values.Text")
        '
        'cboAceptarCambios
        '
        resources.ApplyResources(Me.cboAceptarCambios, "cboAceptarCambios")
        Me.cboAceptarCambios.Name = "cboAceptarCambios"
        Me.cboAceptarCambios.Values.Text = resources.GetString("cboAceptarCambios.Values.Text")
        '
        'GroupBox2
        '
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        '
        'GroupBox2.Panel
        '
        Me.GroupBox2.Panel.Controls.Add(Me.CheckBox1)
        Me.GroupBox2.Panel.Controls.Add(Me.chkEliminar)
        Me.GroupBox2.Panel.Controls.Add(Me.chkAnadir)
        Me.GroupBox2.Values.Heading = resources.GetString("GroupBox2.Values.Heading")
        '
        'CheckBox1
        '
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.CheckBox1, "CheckBox1")
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Values.Text = resources.GetString("CheckBox1.Values.Text")
        '
        'chkEliminar
        '
        resources.ApplyResources(Me.chkEliminar, "chkEliminar")
        Me.chkEliminar.Name = "chkEliminar"
        Me.chkEliminar.Values.Text = resources.GetString("chkEliminar.Values.Text")
        '
        'chkAnadir
        '
        resources.ApplyResources(Me.chkAnadir, "chkAnadir")
        Me.chkAnadir.Name = "chkAnadir"
        Me.chkAnadir.Values.Text = resources.GetString("chkAnadir.Values.Text")
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        '
        'GroupBox1.Panel
        '
        Me.GroupBox1.Panel.Controls.Add(Me.txtMensaje)
        Me.GroupBox1.Panel.Controls.Add(Me.txtOtroPanel)
        Me.GroupBox1.Panel.Controls.Add(Me.chkOtroPanel)
        Me.GroupBox1.Panel.Controls.Add(Me.chkMostrarMensaje)
        Me.GroupBox1.Panel.Controls.Add(Me.chkActualizarInforme)
        Me.GroupBox1.Panel.Controls.Add(Me.chkActualizarPanel)
        Me.GroupBox1.Values.Heading = resources.GetString("GroupBox1.Values.Heading")
        '
        'txtMensaje
        '
        resources.ApplyResources(Me.txtMensaje, "txtMensaje")
        Me.txtMensaje.Name = "txtMensaje"
        '
        'txtOtroPanel
        '
        resources.ApplyResources(Me.txtOtroPanel, "txtOtroPanel")
        Me.txtOtroPanel.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnOtroPanel})
        Me.txtOtroPanel.Name = "txtOtroPanel"
        Me.txtOtroPanel.ReadOnly = True
        '
        'btnOtroPanel
        '
        Me.btnOtroPanel.Image = Global.Sydadex.UI.My.Resources.Resources.btnEdit
        Me.btnOtroPanel.UniqueName = "19F30217DFDF4AF0278E564E46DA78E8"
        '
        'chkOtroPanel
        '
        resources.ApplyResources(Me.chkOtroPanel, "chkOtroPanel")
        Me.chkOtroPanel.Name = "chkOtroPanel"
        Me.chkOtroPanel.Values.Text = resources.GetString("chkOtroPanel.Values.Text")
        '
        'chkMostrarMensaje
        '
        resources.ApplyResources(Me.chkMostrarMensaje, "chkMostrarMensaje")
        Me.chkMostrarMensaje.Name = "chkMostrarMensaje"
        Me.chkMostrarMensaje.Values.Text = resources.GetString("chkMostrarMensaje.Values.Text")
        '
        'chkActualizarInforme
        '
        resources.ApplyResources(Me.chkActualizarInforme, "chkActualizarInforme")
        Me.chkActualizarInforme.Name = "chkActualizarInforme"
        Me.chkActualizarInforme.Values.Text = resources.GetString("chkActualizarInforme.Values.Text")
        '
        'chkActualizarPanel
        '
        resources.ApplyResources(Me.chkActualizarPanel, "chkActualizarPanel")
        Me.chkActualizarPanel.Name = "chkActualizarPanel"
        Me.chkActualizarPanel.Values.Text = resources.GetString("chkActualizarPanel.Values.Text")
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        Me.Label5.Values.Text = resources.GetString("Label5.Values.Text")
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.Label4.Values.Text = resources.GetString("Label4.Values.Text")
        '
        'chkAcciones
        '
        resources.ApplyResources(Me.chkAcciones, "chkAcciones")
        Me.chkAcciones.Name = "chkAcciones"
        Me.chkAcciones.Values.Text = resources.GetString("chkAcciones.Values.Text")
        '
        'FrmPanelBase
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tabPages1)
        Me.MinimumSize = New System.Drawing.Size(650, 413)
        Me.Name = "FrmPanelBase"
        CType(Me.tabPages1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPages1.ResumeLayout(False)
        CType(Me.TabDefinicion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDefinicion.ResumeLayout(False)
        Me.TabDefinicion.PerformLayout()
        CType(Me.PanelConsulta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabAvanzado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAvanzado.ResumeLayout(False)
        Me.TabAvanzado.PerformLayout()
        CType(Me.cboColumnas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabAcciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAcciones.ResumeLayout(False)
        Me.TabAcciones.PerformLayout()
        CType(Me.PanelGrupoAcciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelGrupoAcciones.ResumeLayout(False)
        Me.PanelGrupoAcciones.PerformLayout()
        CType(Me.GroupBox3.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.Panel.ResumeLayout(False)
        Me.GroupBox3.Panel.PerformLayout()
        CType(Me.GroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.GroupBox2.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.Panel.ResumeLayout(False)
        Me.GroupBox2.Panel.PerformLayout()
        CType(Me.GroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.GroupBox1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.Panel.ResumeLayout(False)
        Me.GroupBox1.Panel.PerformLayout()
        CType(Me.GroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tabPages1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents TabDefinicion As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents Label1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtTitulo As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents TabAcciones As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkAcciones As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents Label4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PanelGrupoAcciones As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents Label5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkAnadir As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkEliminar As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents GroupBox1 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents chkOtroPanel As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkActualizarPanel As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents GroupBox2 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents CheckBox1 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents txtOtroPanel As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents GroupBox3 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents cboPreguntar As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents cboDescartarCambios As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents cboAceptarCambios As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents chkAutonombre As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents TabAvanzado As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents txtCatalogo As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cboColumnas As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkPermitirOrdenacion As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkBloquearPanel As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkAutoActualizar As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label11 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label10 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents udMaximo As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents udMinimo As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents Label2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDescConsulta As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents PanelConsulta As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtTextoBoton As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtMensaje As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents chkMostrarMensaje As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkActualizarInforme As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonListBoxAcciones As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Friend WithEvents KryptonCheckedListBoxDataInput As ComponentFactory.Krypton.Toolkit.KryptonCheckedListBox
    Friend WithEvents chkOcultarFiltros As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents btnCatalogo As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents btnOtroPanel As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents chkMostrarTodos As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
End Class
End Namespace
