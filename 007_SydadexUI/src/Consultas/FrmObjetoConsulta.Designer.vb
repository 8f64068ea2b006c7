Namespace Consultas
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmObjetoConsulta
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmObjetoConsulta))
        Me.TabControl1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.TabGeneral = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.GroupBox1 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.txtObjeto = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnObjeto = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.btnFormula = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtFormula = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.chkTratarComoDimension = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.RadioFormula = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.RadioObjeto = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.chkAutoNombre = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.txtDescripcion = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.Label1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtNombre = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.chkDescripcion = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.TabFormatoNumero = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.TabFormatoCondicional = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.TabJerarquia = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonHeaderGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.KryptonListBoxJerarquia = New ComponentFactory.Krypton.Toolkit.KryptonListBox()
        Me.panelCatalogoJerarquia = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.Panel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonWrapLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.TabFiltros = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.panelFiltrosColumna = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.panelCatalogoFiltros = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.TabAvanzado = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.PanelDataInput = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.comboModoDataInput = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblModoDataInput = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblLOV = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.RadioLovObjeto = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.RadioLovObjetoPk = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.txtLovDataInput = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.RadioLovLibre = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.chkDataInput = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkPivotar = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkFiltrarObjeto = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkTextoLargo = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkVisibleMax = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkVisible = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.txtObjetoConsultaVinculado = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnObjetoVinculado = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.Label5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtAlias = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        CType(Me.TabGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabGeneral.SuspendLayout()
        CType(Me.GroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBox1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.Panel.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.TabFormatoNumero, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabFormatoCondicional, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabJerarquia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabJerarquia.SuspendLayout()
        CType(Me.KryptonHeaderGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonHeaderGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonHeaderGroup1.Panel.SuspendLayout()
        Me.KryptonHeaderGroup1.SuspendLayout()
        CType(Me.panelCatalogoJerarquia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panelCatalogoJerarquia.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelCatalogoJerarquia.SuspendLayout()
        CType(Me.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.TabFiltros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabFiltros.SuspendLayout()
        CType(Me.panelFiltrosColumna, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panelFiltrosColumna.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelFiltrosColumna.SuspendLayout()
        CType(Me.panelCatalogoFiltros, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panelCatalogoFiltros.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelCatalogoFiltros.SuspendLayout()
        CType(Me.TabAvanzado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAvanzado.SuspendLayout()
        CType(Me.PanelDataInput, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDataInput.SuspendLayout()
        CType(Me.comboModoDataInput, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Bar.BarOrientation = ComponentFactory.Krypton.Toolkit.VisualOrientation.Left
        Me.TabControl1.Bar.ItemOrientation = ComponentFactory.Krypton.Toolkit.ButtonOrientation.FixedTop
        Me.TabControl1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.TabControl1.Button.ContextButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.TabGeneral, Me.TabFormatoNumero, Me.TabFormatoCondicional, Me.TabJerarquia, Me.TabFiltros, Me.TabAvanzado})
        Me.TabControl1.SelectedIndex = 5
        '
        'TabGeneral
        '
        Me.TabGeneral.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabGeneral.Controls.Add(Me.GroupBox1)
        Me.TabGeneral.Controls.Add(Me.chkAutoNombre)
        Me.TabGeneral.Controls.Add(Me.txtDescripcion)
        Me.TabGeneral.Controls.Add(Me.Label1)
        Me.TabGeneral.Controls.Add(Me.Label2)
        Me.TabGeneral.Controls.Add(Me.txtNombre)
        Me.TabGeneral.Controls.Add(Me.chkDescripcion)
        Me.TabGeneral.Flags = 65534
        Me.TabGeneral.LastVisibleSet = True
        resources.ApplyResources(Me.TabGeneral, "TabGeneral")
        Me.TabGeneral.Name = "TabGeneral"
        Me.TabGeneral.UniqueName = "35803F2030F44B884397BF85692705BC"
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        '
        'GroupBox1.Panel
        '
        Me.GroupBox1.Panel.Controls.Add(Me.txtObjeto)
        Me.GroupBox1.Panel.Controls.Add(Me.btnFormula)
        Me.GroupBox1.Panel.Controls.Add(Me.txtFormula)
        Me.GroupBox1.Panel.Controls.Add(Me.chkTratarComoDimension)
        Me.GroupBox1.Panel.Controls.Add(Me.RadioFormula)
        Me.GroupBox1.Panel.Controls.Add(Me.RadioObjeto)
        Me.GroupBox1.Values.Heading = resources.GetString("GroupBox1.Values.Heading")
        '
        'txtObjeto
        '
        Me.txtObjeto.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnObjeto})
        resources.ApplyResources(Me.txtObjeto, "txtObjeto")
        Me.txtObjeto.Name = "txtObjeto"
        Me.txtObjeto.ReadOnly = True
        '
        'btnObjeto
        '
        Me.btnObjeto.Image = My.Resources.Resources.btnEdit
        Me.btnObjeto.UniqueName = "921C1EB06D2A47545CA892269BDF6908"
        '
        'btnFormula
        '
        resources.ApplyResources(Me.btnFormula, "btnFormula")
        Me.btnFormula.Name = "btnFormula"
        Me.btnFormula.Values.Text = resources.GetString("btnFormula.Values.Text")
        '
        'txtFormula
        '
        Me.txtFormula.AcceptsReturn = True
        resources.ApplyResources(Me.txtFormula, "txtFormula")
        Me.txtFormula.Name = "txtFormula"
        '
        'chkTratarComoDimension
        '
        resources.ApplyResources(Me.chkTratarComoDimension, "chkTratarComoDimension")
        Me.chkTratarComoDimension.Name = "chkTratarComoDimension"
        Me.chkTratarComoDimension.Values.Text = resources.GetString("chkTratarComoDimension.Values.Text")
        '
        'RadioFormula
        '
        resources.ApplyResources(Me.RadioFormula, "RadioFormula")
        Me.RadioFormula.Name = "RadioFormula"
        Me.RadioFormula.Values.Text = resources.GetString("RadioFormula.Values.Text")
        '
        'RadioObjeto
        '
        resources.ApplyResources(Me.RadioObjeto, "RadioObjeto")
        Me.RadioObjeto.Name = "RadioObjeto"
        Me.RadioObjeto.Values.Text = resources.GetString("RadioObjeto.Values.Text")
        '
        'chkAutoNombre
        '
        resources.ApplyResources(Me.chkAutoNombre, "chkAutoNombre")
        Me.chkAutoNombre.Name = "chkAutoNombre"
        Me.chkAutoNombre.Values.Text = resources.GetString("chkAutoNombre.Values.Text")
        '
        'txtDescripcion
        '
        resources.ApplyResources(Me.txtDescripcion, "txtDescripcion")
        Me.txtDescripcion.Name = "txtDescripcion"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.Label1.Values.Text = resources.GetString("Label1.Values.Text")
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.Label2.Values.Text = resources.GetString("Label2.Values.Text")
        '
        'txtNombre
        '
        resources.ApplyResources(Me.txtNombre, "txtNombre")
        Me.txtNombre.Name = "txtNombre"
        '
        'chkDescripcion
        '
        resources.ApplyResources(Me.chkDescripcion, "chkDescripcion")
        Me.chkDescripcion.Name = "chkDescripcion"
        Me.chkDescripcion.Values.Text = resources.GetString("chkDescripcion.Values.Text")
        '
        'TabFormatoNumero
        '
        Me.TabFormatoNumero.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabFormatoNumero.Flags = 65534
        Me.TabFormatoNumero.LastVisibleSet = True
        resources.ApplyResources(Me.TabFormatoNumero, "TabFormatoNumero")
        Me.TabFormatoNumero.Name = "TabFormatoNumero"
        Me.TabFormatoNumero.UniqueName = "A0AF42577DA34FA9009594B81AE9E362"
        '
        'TabFormatoCondicional
        '
        Me.TabFormatoCondicional.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabFormatoCondicional.Flags = 65534
        Me.TabFormatoCondicional.LastVisibleSet = True
        resources.ApplyResources(Me.TabFormatoCondicional, "TabFormatoCondicional")
        Me.TabFormatoCondicional.Name = "TabFormatoCondicional"
        Me.TabFormatoCondicional.UniqueName = "65B087EBDF3941572E9D6D5C0AEDF69B"
        '
        'TabJerarquia
        '
        Me.TabJerarquia.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabJerarquia.Controls.Add(Me.KryptonHeaderGroup1)
        Me.TabJerarquia.Controls.Add(Me.panelCatalogoJerarquia)
        Me.TabJerarquia.Controls.Add(Me.Panel1)
        Me.TabJerarquia.Flags = 65534
        Me.TabJerarquia.LastVisibleSet = True
        resources.ApplyResources(Me.TabJerarquia, "TabJerarquia")
        Me.TabJerarquia.Name = "TabJerarquia"
        Me.TabJerarquia.UniqueName = "7471FCDBBDE74129DB9050B43D28D93A"
        '
        'KryptonHeaderGroup1
        '
        resources.ApplyResources(Me.KryptonHeaderGroup1, "KryptonHeaderGroup1")
        Me.KryptonHeaderGroup1.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.DockInactive
        Me.KryptonHeaderGroup1.HeaderVisibleSecondary = False
        Me.KryptonHeaderGroup1.Name = "KryptonHeaderGroup1"
        '
        'KryptonHeaderGroup1.Panel
        '
        Me.KryptonHeaderGroup1.Panel.Controls.Add(Me.KryptonListBoxJerarquia)
        Me.KryptonHeaderGroup1.ValuesPrimary.Heading = resources.GetString("KryptonHeaderGroup1.ValuesPrimary.Heading")
        Me.KryptonHeaderGroup1.ValuesPrimary.Image = CType(resources.GetObject("KryptonHeaderGroup1.ValuesPrimary.Image"), System.Drawing.Image)
        '
        'KryptonListBoxJerarquia
        '
        resources.ApplyResources(Me.KryptonListBoxJerarquia, "KryptonListBoxJerarquia")
        Me.KryptonListBoxJerarquia.Name = "KryptonListBoxJerarquia"
        '
        'panelCatalogoJerarquia
        '
        resources.ApplyResources(Me.panelCatalogoJerarquia, "panelCatalogoJerarquia")
        Me.panelCatalogoJerarquia.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.DockInactive
        Me.panelCatalogoJerarquia.HeaderVisibleSecondary = False
        Me.panelCatalogoJerarquia.Name = "panelCatalogoJerarquia"
        Me.panelCatalogoJerarquia.ValuesPrimary.Heading = resources.GetString("panelCatalogoJerarquia.ValuesPrimary.Heading")
        Me.panelCatalogoJerarquia.ValuesPrimary.Image = CType(resources.GetObject("panelCatalogoJerarquia.ValuesPrimary.Image"), System.Drawing.Image)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.KryptonWrapLabel4)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'KryptonWrapLabel4
        '
        resources.ApplyResources(Me.KryptonWrapLabel4, "KryptonWrapLabel4")
        Me.KryptonWrapLabel4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.KryptonWrapLabel4.Name = "KryptonWrapLabel4"
        '
        'TabFiltros
        '
        Me.TabFiltros.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabFiltros.Controls.Add(Me.panelFiltrosColumna)
        Me.TabFiltros.Controls.Add(Me.panelCatalogoFiltros)
        Me.TabFiltros.Flags = 65534
        Me.TabFiltros.LastVisibleSet = True
        resources.ApplyResources(Me.TabFiltros, "TabFiltros")
        Me.TabFiltros.Name = "TabFiltros"
        Me.TabFiltros.UniqueName = "282939D99EF741C0978F06E3F2A1DAD4"
        '
        'panelFiltrosColumna
        '
        resources.ApplyResources(Me.panelFiltrosColumna, "panelFiltrosColumna")
        Me.panelFiltrosColumna.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.DockInactive
        Me.panelFiltrosColumna.HeaderVisibleSecondary = False
        Me.panelFiltrosColumna.Name = "panelFiltrosColumna"
        Me.panelFiltrosColumna.ValuesPrimary.Heading = resources.GetString("panelFiltrosColumna.ValuesPrimary.Heading")
        Me.panelFiltrosColumna.ValuesPrimary.Image = CType(resources.GetObject("panelFiltrosColumna.ValuesPrimary.Image"), System.Drawing.Image)
        '
        'panelCatalogoFiltros
        '
        resources.ApplyResources(Me.panelCatalogoFiltros, "panelCatalogoFiltros")
        Me.panelCatalogoFiltros.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.DockInactive
        Me.panelCatalogoFiltros.HeaderVisibleSecondary = False
        Me.panelCatalogoFiltros.Name = "panelCatalogoFiltros"
        Me.panelCatalogoFiltros.ValuesPrimary.Heading = resources.GetString("panelCatalogoFiltros.ValuesPrimary.Heading")
        Me.panelCatalogoFiltros.ValuesPrimary.Image = CType(resources.GetObject("panelCatalogoFiltros.ValuesPrimary.Image"), System.Drawing.Image)
        '
        'TabAvanzado
        '
        Me.TabAvanzado.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabAvanzado.Controls.Add(Me.PanelDataInput)
        Me.TabAvanzado.Controls.Add(Me.chkDataInput)
        Me.TabAvanzado.Controls.Add(Me.chkPivotar)
        Me.TabAvanzado.Controls.Add(Me.chkFiltrarObjeto)
        Me.TabAvanzado.Controls.Add(Me.chkTextoLargo)
        Me.TabAvanzado.Controls.Add(Me.chkVisibleMax)
        Me.TabAvanzado.Controls.Add(Me.chkVisible)
        Me.TabAvanzado.Controls.Add(Me.txtObjetoConsultaVinculado)
        Me.TabAvanzado.Controls.Add(Me.Label5)
        Me.TabAvanzado.Controls.Add(Me.Label3)
        Me.TabAvanzado.Controls.Add(Me.txtAlias)
        Me.TabAvanzado.Flags = 65534
        Me.TabAvanzado.LastVisibleSet = True
        resources.ApplyResources(Me.TabAvanzado, "TabAvanzado")
        Me.TabAvanzado.Name = "TabAvanzado"
        Me.TabAvanzado.UniqueName = "39201FDE7F284C16E9ADB58569998E94"
        '
        'PanelDataInput
        '
        Me.PanelDataInput.Controls.Add(Me.comboModoDataInput)
        Me.PanelDataInput.Controls.Add(Me.lblModoDataInput)
        Me.PanelDataInput.Controls.Add(Me.lblLOV)
        Me.PanelDataInput.Controls.Add(Me.RadioLovObjeto)
        Me.PanelDataInput.Controls.Add(Me.RadioLovObjetoPk)
        Me.PanelDataInput.Controls.Add(Me.txtLovDataInput)
        Me.PanelDataInput.Controls.Add(Me.RadioLovLibre)
        resources.ApplyResources(Me.PanelDataInput, "PanelDataInput")
        Me.PanelDataInput.Name = "PanelDataInput"
        Me.PanelDataInput.PanelBackStyle = CType(60, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        '
        'comboModoDataInput
        '
        Me.comboModoDataInput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboModoDataInput.DropDownWidth = 187
        Me.comboModoDataInput.Items.AddRange(New Object() {resources.GetString("comboModoDataInput.Items"), resources.GetString("comboModoDataInput.Items1"), resources.GetString("comboModoDataInput.Items2")})
        resources.ApplyResources(Me.comboModoDataInput, "comboModoDataInput")
        Me.comboModoDataInput.Name = "comboModoDataInput"
        '
        'lblModoDataInput
        '
        resources.ApplyResources(Me.lblModoDataInput, "lblModoDataInput")
        Me.lblModoDataInput.Name = "lblModoDataInput"
        Me.lblModoDataInput.Values.Text = resources.GetString("lblModoDataInput.Values.Text")
        '
        'lblLOV
        '
        resources.ApplyResources(Me.lblLOV, "lblLOV")
        Me.lblLOV.Name = "lblLOV"
        Me.lblLOV.Values.Text = resources.GetString("lblLOV.Values.Text")
        '
        'RadioLovObjeto
        '
        resources.ApplyResources(Me.RadioLovObjeto, "RadioLovObjeto")
        Me.RadioLovObjeto.Name = "RadioLovObjeto"
        Me.RadioLovObjeto.Values.Text = resources.GetString("RadioLovObjeto.Values.Text")
        '
        'RadioLovObjetoPk
        '
        resources.ApplyResources(Me.RadioLovObjetoPk, "RadioLovObjetoPk")
        Me.RadioLovObjetoPk.Name = "RadioLovObjetoPk"
        Me.RadioLovObjetoPk.Values.Text = resources.GetString("RadioLovObjetoPk.Values.Text")
        '
        'txtLovDataInput
        '
        resources.ApplyResources(Me.txtLovDataInput, "txtLovDataInput")
        Me.txtLovDataInput.Name = "txtLovDataInput"
        '
        'RadioLovLibre
        '
        resources.ApplyResources(Me.RadioLovLibre, "RadioLovLibre")
        Me.RadioLovLibre.Name = "RadioLovLibre"
        Me.RadioLovLibre.Values.Text = resources.GetString("RadioLovLibre.Values.Text")
        '
        'chkDataInput
        '
        resources.ApplyResources(Me.chkDataInput, "chkDataInput")
        Me.chkDataInput.Name = "chkDataInput"
        Me.chkDataInput.Values.Text = resources.GetString("chkDataInput.Values.Text")
        '
        'chkPivotar
        '
        resources.ApplyResources(Me.chkPivotar, "chkPivotar")
        Me.chkPivotar.Name = "chkPivotar"
        Me.chkPivotar.Values.Text = resources.GetString("chkPivotar.Values.Text")
        '
        'chkFiltrarObjeto
        '
        resources.ApplyResources(Me.chkFiltrarObjeto, "chkFiltrarObjeto")
        Me.chkFiltrarObjeto.Name = "chkFiltrarObjeto"
        Me.chkFiltrarObjeto.Values.Text = resources.GetString("chkFiltrarObjeto.Values.Text")
        '
        'chkTextoLargo
        '
        resources.ApplyResources(Me.chkTextoLargo, "chkTextoLargo")
        Me.chkTextoLargo.Name = "chkTextoLargo"
        Me.chkTextoLargo.Values.Text = resources.GetString("chkTextoLargo.Values.Text")
        '
        'chkVisibleMax
        '
        resources.ApplyResources(Me.chkVisibleMax, "chkVisibleMax")
        Me.chkVisibleMax.Name = "chkVisibleMax"
        Me.chkVisibleMax.Values.Text = resources.GetString("chkVisibleMax.Values.Text")
        '
        'chkVisible
        '
        resources.ApplyResources(Me.chkVisible, "chkVisible")
        Me.chkVisible.Name = "chkVisible"
        Me.chkVisible.Values.Text = resources.GetString("chkVisible.Values.Text")
        '
        'txtObjetoConsultaVinculado
        '
        resources.ApplyResources(Me.txtObjetoConsultaVinculado, "txtObjetoConsultaVinculado")
        Me.txtObjetoConsultaVinculado.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnObjetoVinculado})
        Me.txtObjetoConsultaVinculado.Name = "txtObjetoConsultaVinculado"
        Me.txtObjetoConsultaVinculado.ReadOnly = True
        '
        'btnObjetoVinculado
        '
        Me.btnObjetoVinculado.Image = My.Resources.Resources.btnEdit
        Me.btnObjetoVinculado.UniqueName = "C91011E94B3B4F75E490A4D21BAFF5EC"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        Me.Label5.Values.Text = resources.GetString("Label5.Values.Text")
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.Label3.Values.Text = resources.GetString("Label3.Values.Text")
        '
        'txtAlias
        '
        resources.ApplyResources(Me.txtAlias, "txtAlias")
        Me.txtAlias.Name = "txtAlias"
        Me.txtAlias.ReadOnly = True
        '
        'FrmObjetoConsulta
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabControl1)
        Me.MinimumSize = New System.Drawing.Size(442, 438)
        Me.Name = "FrmObjetoConsulta"
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        CType(Me.TabGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabGeneral.ResumeLayout(False)
        Me.TabGeneral.PerformLayout()
        CType(Me.GroupBox1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.Panel.ResumeLayout(False)
        Me.GroupBox1.Panel.PerformLayout()
        CType(Me.GroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.TabFormatoNumero, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabFormatoCondicional, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabJerarquia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabJerarquia.ResumeLayout(False)
        CType(Me.KryptonHeaderGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup1.Panel.ResumeLayout(False)
        CType(Me.KryptonHeaderGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup1.ResumeLayout(False)
        CType(Me.panelCatalogoJerarquia.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panelCatalogoJerarquia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelCatalogoJerarquia.ResumeLayout(False)
        CType(Me.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.TabFiltros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabFiltros.ResumeLayout(False)
        CType(Me.panelFiltrosColumna.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panelFiltrosColumna, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelFiltrosColumna.ResumeLayout(False)
        CType(Me.panelCatalogoFiltros.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panelCatalogoFiltros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelCatalogoFiltros.ResumeLayout(False)
        CType(Me.TabAvanzado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAvanzado.ResumeLayout(False)
        Me.TabAvanzado.PerformLayout()
        CType(Me.PanelDataInput, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDataInput.ResumeLayout(False)
        Me.PanelDataInput.PerformLayout()
        CType(Me.comboModoDataInput, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents TabGeneral As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkAutoNombre As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents txtDescripcion As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtNombre As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtObjeto As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents chkDescripcion As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents txtFormula As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents RadioFormula As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents RadioObjeto As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents TabFiltros As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents TabFormatoNumero As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents btnFormula As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents TabJerarquia As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkTratarComoDimension As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonWrapLabel4 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents TabAvanzado As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkPivotar As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkFiltrarObjeto As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkTextoLargo As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkVisible As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents txtObjetoConsultaVinculado As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtAlias As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents PanelDataInput As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents lblLOV As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents RadioLovObjeto As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents RadioLovObjetoPk As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents txtLovDataInput As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents RadioLovLibre As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents chkDataInput As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkVisibleMax As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonListBoxJerarquia As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Friend WithEvents comboModoDataInput As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblModoDataInput As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnObjeto As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents btnObjetoVinculado As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents TabFormatoCondicional As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents GroupBox1 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Private WithEvents panelCatalogoJerarquia As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Private WithEvents KryptonHeaderGroup1 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents Panel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Private WithEvents panelFiltrosColumna As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Private WithEvents panelCatalogoFiltros As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
End Class
End Namespace
