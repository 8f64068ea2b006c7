Namespace Catalogos
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmObjeto
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmObjeto))
        Me.TabControl1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.TabDef = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.txtOrderBy = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnOrderBy = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.grpWhere = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.synWhere = New QWhale.Editor.SyntaxEdit(Me.components)
        Me.LanguageParser1 = New QWhale.Syntax.Schemes.LanguageParser()
        Me.grpSelect = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.synSelect = New QWhale.Editor.SyntaxEdit(Me.components)
        Me.txtNombreCorto = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.Label2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chkAutoNombreCorto = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.Label6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtNombre = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.comboTipo = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.TabLOV = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.txtIdentificadorUnico = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnIdentificadorUnico = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonHeaderGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.btnActualizarLov = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.LOVList = New ComponentFactory.Krypton.Toolkit.KryptonListBox()
        Me.chkActualizarLovCadaVez = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkLOV = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.TabFiltros = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.panelFiltros = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.panelCatalogoFiltros = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.TabFormato = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.TabAvanzado = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.groupDimGeo = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.synDimGeo = New QWhale.Editor.SyntaxEdit(Me.components)
        Me.OKButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.chkFiltrarAlSeleccionar = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkOculto = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkDimGeografica = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.txtDesc = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.comboDimensionTiempo = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.Label5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtIdentificadorEstatico = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtIdentificadorPreferido = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtTablaAdicional = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnTablaAdicional = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtTablaPrincipal = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnFrom = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.Label16 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TabETL = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.Label11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtLongitud = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.CheckAutonombreETL = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.txtPrecision = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.Label13 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label14 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtNombreETL = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.CheckAutoTipoDatoETL = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.Label8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TextBox1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.ComboTipoDatoDB = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.Label12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chkID = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.TabPermisos = New ComponentFactory.Krypton.Navigator.KryptonPage()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        CType(Me.TabDef, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDef.SuspendLayout()
        CType(Me.grpWhere, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpWhere.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpWhere.Panel.SuspendLayout()
        Me.grpWhere.SuspendLayout()
        CType(Me.grpSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpSelect.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSelect.Panel.SuspendLayout()
        Me.grpSelect.SuspendLayout()
        CType(Me.comboTipo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabLOV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabLOV.SuspendLayout()
        CType(Me.KryptonHeaderGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonHeaderGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonHeaderGroup1.Panel.SuspendLayout()
        Me.KryptonHeaderGroup1.SuspendLayout()
        CType(Me.TabFiltros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabFiltros.SuspendLayout()
        CType(Me.panelFiltros, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panelFiltros.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelFiltros.SuspendLayout()
        CType(Me.panelCatalogoFiltros, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panelCatalogoFiltros.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelCatalogoFiltros.SuspendLayout()
        CType(Me.TabFormato, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabAvanzado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAvanzado.SuspendLayout()
        CType(Me.groupDimGeo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.groupDimGeo.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupDimGeo.Panel.SuspendLayout()
        Me.groupDimGeo.SuspendLayout()
        CType(Me.comboDimensionTiempo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabETL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabETL.SuspendLayout()
        CType(Me.ComboTipoDatoDB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabPermisos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Bar.BarOrientation = ComponentFactory.Krypton.Toolkit.VisualOrientation.Left
        Me.TabControl1.Bar.ItemOrientation = ComponentFactory.Krypton.Toolkit.ButtonOrientation.FixedTop
        Me.TabControl1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Logic
        Me.TabControl1.Button.ContextButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Logic
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.TabDef, Me.TabLOV, Me.TabFiltros, Me.TabFormato, Me.TabAvanzado, Me.TabETL, Me.TabPermisos})
        Me.TabControl1.SelectedIndex = 4
        Me.TabControl1.Size = New System.Drawing.Size(675, 511)
        Me.TabControl1.TabIndex = 11
        '
        'TabDef
        '
        Me.TabDef.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabDef.Controls.Add(Me.txtOrderBy)
        Me.TabDef.Controls.Add(Me.grpWhere)
        Me.TabDef.Controls.Add(Me.grpSelect)
        Me.TabDef.Controls.Add(Me.txtNombreCorto)
        Me.TabDef.Controls.Add(Me.Label2)
        Me.TabDef.Controls.Add(Me.Label1)
        Me.TabDef.Controls.Add(Me.Label7)
        Me.TabDef.Controls.Add(Me.Label4)
        Me.TabDef.Controls.Add(Me.Label10)
        Me.TabDef.Controls.Add(Me.chkAutoNombreCorto)
        Me.TabDef.Controls.Add(Me.Label6)
        Me.TabDef.Controls.Add(Me.txtNombre)
        Me.TabDef.Controls.Add(Me.comboTipo)
        Me.TabDef.Flags = 65534
        Me.TabDef.LastVisibleSet = True
        Me.TabDef.MinimumSize = New System.Drawing.Size(50, 50)
        Me.TabDef.Name = "TabDef"
        Me.TabDef.Size = New System.Drawing.Size(567, 509)
        Me.TabDef.Text = "Definición"
        Me.TabDef.ToolTipTitle = "Page ToolTip"
        Me.TabDef.UniqueName = "CA1DF1285AAF4C0DA4BE8E1FE6FC5504"
        '
        'txtOrderBy
        '
        Me.txtOrderBy.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOrderBy.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnOrderBy})
        Me.txtOrderBy.Location = New System.Drawing.Point(107, 423)
        Me.txtOrderBy.Name = "txtOrderBy"
        Me.txtOrderBy.ReadOnly = True
        Me.txtOrderBy.Size = New System.Drawing.Size(408, 24)
        Me.txtOrderBy.TabIndex = 30
        '
        'btnOrderBy
        '
        Me.btnOrderBy.Image = My.Resources.Resources.btnEdit
        Me.btnOrderBy.UniqueName = "03EB543EB0A845E174AE60B56A3AA75A"
        '
        'grpWhere
        '
        Me.grpWhere.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpWhere.Location = New System.Drawing.Point(107, 301)
        Me.grpWhere.Name = "grpWhere"
        '
        'grpWhere.Panel
        '
        Me.grpWhere.Panel.Controls.Add(Me.synWhere)
        Me.grpWhere.Panel.Padding = New System.Windows.Forms.Padding(3)
        Me.grpWhere.Size = New System.Drawing.Size(408, 104)
        Me.grpWhere.TabIndex = 28
        '
        'synWhere
        '
        Me.synWhere.BackColor = System.Drawing.SystemColors.Window
        Me.synWhere.BorderStyle = QWhale.Common.EditBorderStyle.None
        Me.synWhere.Braces.BracesOptions = CType(7, QWhale.Editor.TextSource.BracesOptions)
        Me.synWhere.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.synWhere.Dock = System.Windows.Forms.DockStyle.Fill
        Me.synWhere.Font = New System.Drawing.Font("Courier New", 10.0!)
        Me.synWhere.Gutter.Options = CType(8, QWhale.Editor.GutterOptions)
        Me.synWhere.Gutter.Visible = False
        Me.synWhere.Lexer = Me.LanguageParser1
        Me.synWhere.Location = New System.Drawing.Point(3, 3)
        Me.synWhere.Name = "synWhere"
        Me.synWhere.Size = New System.Drawing.Size(400, 96)
        Me.synWhere.TabIndex = 0
        Me.synWhere.Text = "SyntaxEdit1"
        '
        'LanguageParser1
        '
        Me.LanguageParser1.DefaultState = 0
        Me.LanguageParser1.XmlScheme = resources.GetString("LanguageParser1.XmlScheme")
        '
        'grpSelect
        '
        Me.grpSelect.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpSelect.Location = New System.Drawing.Point(107, 155)
        Me.grpSelect.Name = "grpSelect"
        '
        'grpSelect.Panel
        '
        Me.grpSelect.Panel.Controls.Add(Me.synSelect)
        Me.grpSelect.Panel.Padding = New System.Windows.Forms.Padding(3)
        Me.grpSelect.Size = New System.Drawing.Size(408, 127)
        Me.grpSelect.TabIndex = 29
        '
        'synSelect
        '
        Me.synSelect.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.synSelect.BackColor = System.Drawing.SystemColors.Window
        Me.synSelect.BorderStyle = QWhale.Common.EditBorderStyle.None
        Me.synSelect.Braces.BracesOptions = CType(7, QWhale.Editor.TextSource.BracesOptions)
        Me.synSelect.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.synSelect.Font = New System.Drawing.Font("Courier New", 10.0!)
        Me.synSelect.Gutter.Options = CType(8, QWhale.Editor.GutterOptions)
        Me.synSelect.Gutter.Visible = False
        Me.synSelect.Lexer = Me.LanguageParser1
        Me.synSelect.Location = New System.Drawing.Point(3, 3)
        Me.synSelect.Name = "synSelect"
        Me.synSelect.Size = New System.Drawing.Size(400, 119)
        Me.synSelect.TabIndex = 0
        Me.synSelect.Text = "SyntaxEdit1"
        '
        'txtNombreCorto
        '
        Me.txtNombreCorto.Location = New System.Drawing.Point(107, 100)
        Me.txtNombreCorto.Name = "txtNombreCorto"
        Me.txtNombreCorto.Size = New System.Drawing.Size(168, 20)
        Me.txtNombreCorto.TabIndex = 20
        Me.txtNombreCorto.Text = "TextBox2"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(11, 155)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 20)
        Me.Label2.TabIndex = 18
        Me.Label2.Values.Text = "SELECT:"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(11, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 20)
        Me.Label1.TabIndex = 13
        Me.Label1.Values.Text = "Nombre:"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.Location = New System.Drawing.Point(11, 427)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 20)
        Me.Label7.TabIndex = 19
        Me.Label7.Values.Text = "ORDER BY:"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.Location = New System.Drawing.Point(11, 301)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 20)
        Me.Label4.TabIndex = 16
        Me.Label4.Values.Text = "WHERE:"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(11, 100)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(90, 20)
        Me.Label10.TabIndex = 25
        Me.Label10.Values.Text = "Nombre corto:"
        '
        'chkAutoNombreCorto
        '
        Me.chkAutoNombreCorto.Location = New System.Drawing.Point(292, 100)
        Me.chkAutoNombreCorto.Name = "chkAutoNombreCorto"
        Me.chkAutoNombreCorto.Size = New System.Drawing.Size(87, 20)
        Me.chkAutoNombreCorto.TabIndex = 15
        Me.chkAutoNombreCorto.Values.Text = "Automático"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(11, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(37, 20)
        Me.Label6.TabIndex = 14
        Me.Label6.Values.Text = "Tipo:"
        '
        'txtNombre
        '
        Me.txtNombre.Location = New System.Drawing.Point(107, 25)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(168, 20)
        Me.txtNombre.TabIndex = 21
        Me.txtNombre.Text = "TextBox1"
        '
        'comboTipo
        '
        Me.comboTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboTipo.DropDownWidth = 221
        Me.comboTipo.Location = New System.Drawing.Point(107, 63)
        Me.comboTipo.Name = "comboTipo"
        Me.comboTipo.Size = New System.Drawing.Size(168, 21)
        Me.comboTipo.TabIndex = 24
        '
        'TabLOV
        '
        Me.TabLOV.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabLOV.Controls.Add(Me.txtIdentificadorUnico)
        Me.TabLOV.Controls.Add(Me.KryptonLabel2)
        Me.TabLOV.Controls.Add(Me.KryptonHeaderGroup1)
        Me.TabLOV.Controls.Add(Me.chkActualizarLovCadaVez)
        Me.TabLOV.Controls.Add(Me.chkLOV)
        Me.TabLOV.Flags = 65534
        Me.TabLOV.LastVisibleSet = True
        Me.TabLOV.MinimumSize = New System.Drawing.Size(50, 50)
        Me.TabLOV.Name = "TabLOV"
        Me.TabLOV.Size = New System.Drawing.Size(567, 509)
        Me.TabLOV.Text = "Lista de valores"
        Me.TabLOV.ToolTipTitle = "Page ToolTip"
        Me.TabLOV.UniqueName = "97D6D525167441441EB97F8485A49ED4"
        '
        'txtIdentificadorUnico
        '
        Me.txtIdentificadorUnico.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnIdentificadorUnico})
        Me.txtIdentificadorUnico.Location = New System.Drawing.Point(151, 70)
        Me.txtIdentificadorUnico.Name = "txtIdentificadorUnico"
        Me.txtIdentificadorUnico.ReadOnly = True
        Me.txtIdentificadorUnico.Size = New System.Drawing.Size(165, 24)
        Me.txtIdentificadorUnico.TabIndex = 32
        '
        'btnIdentificadorUnico
        '
        Me.btnIdentificadorUnico.Image = My.Resources.Resources.btnEdit
        Me.btnIdentificadorUnico.UniqueName = "03EB543EB0A845E174AE60B56A3AA75A"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(25, 70)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(115, 20)
        Me.KryptonLabel2.TabIndex = 31
        Me.KryptonLabel2.Values.Text = "Identificador único:"
        '
        'KryptonHeaderGroup1
        '
        Me.KryptonHeaderGroup1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.KryptonHeaderGroup1.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.btnActualizarLov})
        Me.KryptonHeaderGroup1.HeaderStylePrimary = CType(2, ComponentFactory.Krypton.Toolkit.HeaderStyle)
        Me.KryptonHeaderGroup1.HeaderVisibleSecondary = False
        Me.KryptonHeaderGroup1.Location = New System.Drawing.Point(25, 120)
        Me.KryptonHeaderGroup1.Name = "KryptonHeaderGroup1"
        '
        'KryptonHeaderGroup1.Panel
        '
        Me.KryptonHeaderGroup1.Panel.Controls.Add(Me.LOVList)
        Me.KryptonHeaderGroup1.Size = New System.Drawing.Size(343, 372)
        Me.KryptonHeaderGroup1.TabIndex = 18
        Me.KryptonHeaderGroup1.ValuesPrimary.Heading = "Lista de valores"
        Me.KryptonHeaderGroup1.ValuesPrimary.Image = Nothing
        '
        'btnActualizarLov
        '
        Me.btnActualizarLov.Image = CType(resources.GetObject("btnActualizarLov.Image"), System.Drawing.Image)
        Me.btnActualizarLov.Text = "Actualizar"
        Me.btnActualizarLov.UniqueName = "926D1F5275854CD2E1BFCDF6EEC96D92"
        '
        'LOVList
        '
        Me.LOVList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LOVList.FormattingEnabled = True
        Me.LOVList.Location = New System.Drawing.Point(0, 0)
        Me.LOVList.Name = "LOVList"
        Me.LOVList.Size = New System.Drawing.Size(341, 337)
        Me.LOVList.TabIndex = 16
        '
        'chkActualizarLovCadaVez
        '
        Me.chkActualizarLovCadaVez.Location = New System.Drawing.Point(25, 39)
        Me.chkActualizarLovCadaVez.Name = "chkActualizarLovCadaVez"
        Me.chkActualizarLovCadaVez.Size = New System.Drawing.Size(211, 20)
        Me.chkActualizarLovCadaVez.TabIndex = 12
        Me.chkActualizarLovCadaVez.Values.Text = "Actualizar lista de valores cada vez"
        '
        'chkLOV
        '
        Me.chkLOV.Location = New System.Drawing.Point(25, 13)
        Me.chkLOV.Name = "chkLOV"
        Me.chkLOV.Size = New System.Drawing.Size(237, 20)
        Me.chkLOV.TabIndex = 13
        Me.chkLOV.Values.Text = "Permitir listas de valores de este objeto"
        '
        'TabFiltros
        '
        Me.TabFiltros.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabFiltros.Controls.Add(Me.panelFiltros)
        Me.TabFiltros.Controls.Add(Me.panelCatalogoFiltros)
        Me.TabFiltros.Flags = 65534
        Me.TabFiltros.LastVisibleSet = True
        Me.TabFiltros.MinimumSize = New System.Drawing.Size(50, 50)
        Me.TabFiltros.Name = "TabFiltros"
        Me.TabFiltros.Size = New System.Drawing.Size(560, 509)
        Me.TabFiltros.Text = "Filtros avanzados"
        Me.TabFiltros.ToolTipTitle = "Page ToolTip"
        Me.TabFiltros.UniqueName = "3BDDEBE481EB404A0A89862ECD119384"
        '
        'panelFiltros
        '
        Me.panelFiltros.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panelFiltros.HeaderStylePrimary = CType(2, ComponentFactory.Krypton.Toolkit.HeaderStyle)
        Me.panelFiltros.HeaderVisibleSecondary = False
        Me.panelFiltros.Location = New System.Drawing.Point(292, 14)
        Me.panelFiltros.Name = "panelFiltros"
        Me.panelFiltros.Size = New System.Drawing.Size(251, 476)
        Me.panelFiltros.TabIndex = 7
        Me.panelFiltros.ValuesPrimary.Heading = "Filtros"
        Me.panelFiltros.ValuesPrimary.Image = Nothing
        '
        'panelCatalogoFiltros
        '
        Me.panelCatalogoFiltros.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.panelCatalogoFiltros.HeaderStylePrimary = CType(2, ComponentFactory.Krypton.Toolkit.HeaderStyle)
        Me.panelCatalogoFiltros.HeaderVisibleSecondary = False
        Me.panelCatalogoFiltros.Location = New System.Drawing.Point(21, 14)
        Me.panelCatalogoFiltros.Name = "panelCatalogoFiltros"
        Me.panelCatalogoFiltros.Size = New System.Drawing.Size(254, 476)
        Me.panelCatalogoFiltros.TabIndex = 7
        Me.panelCatalogoFiltros.ValuesPrimary.Heading = "Catálogo"
        Me.panelCatalogoFiltros.ValuesPrimary.Image = Nothing
        '
        'TabFormato
        '
        Me.TabFormato.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabFormato.Flags = 65534
        Me.TabFormato.LastVisibleSet = True
        Me.TabFormato.MinimumSize = New System.Drawing.Size(50, 50)
        Me.TabFormato.Name = "TabFormato"
        Me.TabFormato.Size = New System.Drawing.Size(567, 509)
        Me.TabFormato.Text = "Formato"
        Me.TabFormato.ToolTipTitle = "Page ToolTip"
        Me.TabFormato.UniqueName = "C3BCD1E0DD2845245782F13BEA8D2728"
        '
        'TabAvanzado
        '
        Me.TabAvanzado.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabAvanzado.Controls.Add(Me.groupDimGeo)
        Me.TabAvanzado.Controls.Add(Me.OKButton)
        Me.TabAvanzado.Controls.Add(Me.chkFiltrarAlSeleccionar)
        Me.TabAvanzado.Controls.Add(Me.chkOculto)
        Me.TabAvanzado.Controls.Add(Me.chkDimGeografica)
        Me.TabAvanzado.Controls.Add(Me.txtDesc)
        Me.TabAvanzado.Controls.Add(Me.KryptonLabel5)
        Me.TabAvanzado.Controls.Add(Me.Label9)
        Me.TabAvanzado.Controls.Add(Me.comboDimensionTiempo)
        Me.TabAvanzado.Controls.Add(Me.Label5)
        Me.TabAvanzado.Controls.Add(Me.txtIdentificadorEstatico)
        Me.TabAvanzado.Controls.Add(Me.txtIdentificadorPreferido)
        Me.TabAvanzado.Controls.Add(Me.KryptonLabel4)
        Me.TabAvanzado.Controls.Add(Me.KryptonLabel1)
        Me.TabAvanzado.Controls.Add(Me.txtTablaAdicional)
        Me.TabAvanzado.Controls.Add(Me.KryptonLabel3)
        Me.TabAvanzado.Controls.Add(Me.txtTablaPrincipal)
        Me.TabAvanzado.Controls.Add(Me.Label16)
        Me.TabAvanzado.Flags = 65534
        Me.TabAvanzado.LastVisibleSet = True
        Me.TabAvanzado.MinimumSize = New System.Drawing.Size(50, 50)
        Me.TabAvanzado.Name = "TabAvanzado"
        Me.TabAvanzado.Size = New System.Drawing.Size(567, 509)
        Me.TabAvanzado.Text = "Avanzado"
        Me.TabAvanzado.ToolTipTitle = "Page ToolTip"
        Me.TabAvanzado.UniqueName = "4E8E130885C747518F90BB1A8F200523"
        '
        'groupDimGeo
        '
        Me.groupDimGeo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.groupDimGeo.Location = New System.Drawing.Point(236, 407)
        Me.groupDimGeo.Name = "groupDimGeo"
        '
        'groupDimGeo.Panel
        '
        Me.groupDimGeo.Panel.Controls.Add(Me.synDimGeo)
        Me.groupDimGeo.Panel.Padding = New System.Windows.Forms.Padding(3)
        Me.groupDimGeo.Size = New System.Drawing.Size(219, 49)
        Me.groupDimGeo.TabIndex = 56
        '
        'synDimGeo
        '
        Me.synDimGeo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.synDimGeo.BackColor = System.Drawing.SystemColors.Window
        Me.synDimGeo.BorderStyle = QWhale.Common.EditBorderStyle.None
        Me.synDimGeo.Braces.BracesOptions = CType(7, QWhale.Editor.TextSource.BracesOptions)
        Me.synDimGeo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.synDimGeo.Font = New System.Drawing.Font("Courier New", 10.0!)
        Me.synDimGeo.Gutter.Options = CType(8, QWhale.Editor.GutterOptions)
        Me.synDimGeo.Gutter.Visible = False
        Me.synDimGeo.Location = New System.Drawing.Point(3, 6)
        Me.synDimGeo.Name = "synDimGeo"
        Me.synDimGeo.Size = New System.Drawing.Size(211, 35)
        Me.synDimGeo.TabIndex = 0
        Me.synDimGeo.Text = "SyntaxEdit1"
        '
        'OKButton
        '
        Me.OKButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OKButton.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.OKButton.Location = New System.Drawing.Point(236, 465)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.Size = New System.Drawing.Size(143, 25)
        Me.OKButton.TabIndex = 55
        Me.OKButton.Values.Text = "Ver mapas disponibles"
        '
        'chkFiltrarAlSeleccionar
        '
        Me.chkFiltrarAlSeleccionar.Location = New System.Drawing.Point(236, 340)
        Me.chkFiltrarAlSeleccionar.Name = "chkFiltrarAlSeleccionar"
        Me.chkFiltrarAlSeleccionar.Size = New System.Drawing.Size(278, 20)
        Me.chkFiltrarAlSeleccionar.TabIndex = 53
        Me.chkFiltrarAlSeleccionar.Values.Text = "Filtrar al seleccionar (en paneles dependientes)"
        '
        'chkOculto
        '
        Me.chkOculto.Location = New System.Drawing.Point(236, 311)
        Me.chkOculto.Name = "chkOculto"
        Me.chkOculto.Size = New System.Drawing.Size(99, 20)
        Me.chkOculto.TabIndex = 53
        Me.chkOculto.Values.Text = "Objeto oculto"
        '
        'chkDimGeografica
        '
        Me.chkDimGeografica.Location = New System.Drawing.Point(236, 378)
        Me.chkDimGeografica.Name = "chkDimGeografica"
        Me.chkDimGeografica.Size = New System.Drawing.Size(156, 20)
        Me.chkDimGeografica.TabIndex = 53
        Me.chkDimGeografica.Values.Text = "Es dimensión geográfica"
        '
        'txtDesc
        '
        Me.txtDesc.AcceptsReturn = True
        Me.txtDesc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDesc.Location = New System.Drawing.Point(236, 9)
        Me.txtDesc.Multiline = True
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.Size = New System.Drawing.Size(307, 105)
        Me.txtDesc.TabIndex = 52
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.KryptonLabel5.Location = New System.Drawing.Point(29, 407)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(119, 20)
        Me.KryptonLabel5.TabIndex = 0
        Me.KryptonLabel5.Values.Text = "Campo ID territorio:"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.Location = New System.Drawing.Point(28, 278)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(114, 20)
        Me.Label9.TabIndex = 0
        Me.Label9.Values.Text = "Dimensión tiempo:"
        '
        'comboDimensionTiempo
        '
        Me.comboDimensionTiempo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.comboDimensionTiempo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboDimensionTiempo.DropDownWidth = 182
        Me.comboDimensionTiempo.FormattingEnabled = True
        Me.comboDimensionTiempo.Location = New System.Drawing.Point(236, 278)
        Me.comboDimensionTiempo.MinimumSize = New System.Drawing.Size(0, 24)
        Me.comboDimensionTiempo.Name = "comboDimensionTiempo"
        Me.comboDimensionTiempo.Size = New System.Drawing.Size(219, 24)
        Me.comboDimensionTiempo.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(28, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 20)
        Me.Label5.TabIndex = 51
        Me.Label5.Values.Text = "Descripción:"
        '
        'txtIdentificadorEstatico
        '
        Me.txtIdentificadorEstatico.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtIdentificadorEstatico.Enabled = False
        Me.txtIdentificadorEstatico.Location = New System.Drawing.Point(236, 245)
        Me.txtIdentificadorEstatico.Name = "txtIdentificadorEstatico"
        Me.txtIdentificadorEstatico.Size = New System.Drawing.Size(219, 20)
        Me.txtIdentificadorEstatico.TabIndex = 48
        '
        'txtIdentificadorPreferido
        '
        Me.txtIdentificadorPreferido.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtIdentificadorPreferido.Enabled = False
        Me.txtIdentificadorPreferido.Location = New System.Drawing.Point(236, 211)
        Me.txtIdentificadorPreferido.Name = "txtIdentificadorPreferido"
        Me.txtIdentificadorPreferido.Size = New System.Drawing.Size(219, 20)
        Me.txtIdentificadorPreferido.TabIndex = 48
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.KryptonLabel4.Location = New System.Drawing.Point(28, 245)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(190, 20)
        Me.KryptonLabel4.TabIndex = 47
        Me.KryptonLabel4.Values.Text = "Identificador Sydadex SQL estático:"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.KryptonLabel1.Location = New System.Drawing.Point(28, 211)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(194, 20)
        Me.KryptonLabel1.TabIndex = 47
        Me.KryptonLabel1.Values.Text = "Identificador Sydadex SQL principal:"
        '
        'txtTablaAdicional
        '
        Me.txtTablaAdicional.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTablaAdicional.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnTablaAdicional})
        Me.txtTablaAdicional.Location = New System.Drawing.Point(236, 129)
        Me.txtTablaAdicional.Name = "txtTablaAdicional"
        Me.txtTablaAdicional.ReadOnly = True
        Me.txtTablaAdicional.Size = New System.Drawing.Size(219, 24)
        Me.txtTablaAdicional.TabIndex = 48
        '
        'btnTablaAdicional
        '
        Me.btnTablaAdicional.Image = My.Resources.Resources.btnEdit
        Me.btnTablaAdicional.UniqueName = "A6186364757642B228B8BAB6F9C765DB"
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.KryptonLabel3.Location = New System.Drawing.Point(28, 130)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(95, 20)
        Me.KryptonLabel3.TabIndex = 47
        Me.KryptonLabel3.Values.Text = "Tabla adicional:"
        '
        'txtTablaPrincipal
        '
        Me.txtTablaPrincipal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTablaPrincipal.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnFrom})
        Me.txtTablaPrincipal.Location = New System.Drawing.Point(236, 170)
        Me.txtTablaPrincipal.Name = "txtTablaPrincipal"
        Me.txtTablaPrincipal.ReadOnly = True
        Me.txtTablaPrincipal.Size = New System.Drawing.Size(219, 24)
        Me.txtTablaPrincipal.TabIndex = 48
        '
        'btnFrom
        '
        Me.btnFrom.Image = My.Resources.Resources.btnEdit
        Me.btnFrom.UniqueName = "A6186364757642B228B8BAB6F9C765DB"
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label16.Location = New System.Drawing.Point(28, 171)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(96, 20)
        Me.Label16.TabIndex = 47
        Me.Label16.Values.Text = "Cláusula FROM:"
        '
        'TabETL
        '
        Me.TabETL.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabETL.Controls.Add(Me.Label11)
        Me.TabETL.Controls.Add(Me.txtLongitud)
        Me.TabETL.Controls.Add(Me.CheckAutonombreETL)
        Me.TabETL.Controls.Add(Me.txtPrecision)
        Me.TabETL.Controls.Add(Me.Label13)
        Me.TabETL.Controls.Add(Me.Label14)
        Me.TabETL.Controls.Add(Me.txtNombreETL)
        Me.TabETL.Controls.Add(Me.CheckAutoTipoDatoETL)
        Me.TabETL.Controls.Add(Me.Label8)
        Me.TabETL.Controls.Add(Me.TextBox1)
        Me.TabETL.Controls.Add(Me.ComboTipoDatoDB)
        Me.TabETL.Controls.Add(Me.Label12)
        Me.TabETL.Controls.Add(Me.chkID)
        Me.TabETL.Flags = 65534
        Me.TabETL.LastVisibleSet = True
        Me.TabETL.MinimumSize = New System.Drawing.Size(50, 50)
        Me.TabETL.Name = "TabETL"
        Me.TabETL.Size = New System.Drawing.Size(567, 509)
        Me.TabETL.Text = "ETL"
        Me.TabETL.ToolTipTitle = "Page ToolTip"
        Me.TabETL.UniqueName = "52A5B3450DEA4F1866B91EFB22A587B7"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(22, 22)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 20)
        Me.Label11.TabIndex = 20
        Me.Label11.Values.Text = "Nombre ETL:"
        '
        'txtLongitud
        '
        Me.txtLongitud.Location = New System.Drawing.Point(151, 105)
        Me.txtLongitud.Name = "txtLongitud"
        Me.txtLongitud.Size = New System.Drawing.Size(72, 20)
        Me.txtLongitud.TabIndex = 29
        Me.txtLongitud.Text = "TextBox2"
        '
        'CheckAutonombreETL
        '
        Me.CheckAutonombreETL.Location = New System.Drawing.Point(405, 25)
        Me.CheckAutonombreETL.Name = "CheckAutonombreETL"
        Me.CheckAutonombreETL.Size = New System.Drawing.Size(87, 20)
        Me.CheckAutonombreETL.TabIndex = 21
        Me.CheckAutonombreETL.Values.Text = "Automático"
        '
        'txtPrecision
        '
        Me.txtPrecision.Location = New System.Drawing.Point(151, 141)
        Me.txtPrecision.Name = "txtPrecision"
        Me.txtPrecision.Size = New System.Drawing.Size(72, 20)
        Me.txtPrecision.TabIndex = 28
        Me.txtPrecision.Text = "TextBox2"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(22, 105)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(62, 20)
        Me.Label13.TabIndex = 26
        Me.Label13.Values.Text = "Longitud:"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(22, 141)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(62, 20)
        Me.Label14.TabIndex = 27
        Me.Label14.Values.Text = "Precisión:"
        '
        'txtNombreETL
        '
        Me.txtNombreETL.Location = New System.Drawing.Point(185, 22)
        Me.txtNombreETL.Name = "txtNombreETL"
        Me.txtNombreETL.Size = New System.Drawing.Size(200, 20)
        Me.txtNombreETL.TabIndex = 22
        '
        'CheckAutoTipoDatoETL
        '
        Me.CheckAutoTipoDatoETL.Location = New System.Drawing.Point(405, 65)
        Me.CheckAutoTipoDatoETL.Name = "CheckAutoTipoDatoETL"
        Me.CheckAutoTipoDatoETL.Size = New System.Drawing.Size(87, 20)
        Me.CheckAutoTipoDatoETL.TabIndex = 24
        Me.CheckAutoTipoDatoETL.Values.Text = "Automático"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(22, 176)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(115, 20)
        Me.Label8.TabIndex = 17
        Me.Label8.Values.Text = "Identificador único:"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(151, 176)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(152, 20)
        Me.TextBox1.TabIndex = 18
        '
        'ComboTipoDatoDB
        '
        Me.ComboTipoDatoDB.DropDownWidth = 200
        Me.ComboTipoDatoDB.Location = New System.Drawing.Point(185, 62)
        Me.ComboTipoDatoDB.Name = "ComboTipoDatoDB"
        Me.ComboTipoDatoDB.Size = New System.Drawing.Size(200, 21)
        Me.ComboTipoDatoDB.TabIndex = 25
        Me.ComboTipoDatoDB.Text = "ComboBox1"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(22, 63)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(156, 20)
        Me.Label12.TabIndex = 23
        Me.Label12.Values.Text = "Tipo de dato DB (para ETL)"
        '
        'chkID
        '
        Me.chkID.Location = New System.Drawing.Point(323, 176)
        Me.chkID.Name = "chkID"
        Me.chkID.Size = New System.Drawing.Size(87, 20)
        Me.chkID.TabIndex = 19
        Me.chkID.Values.Text = "Automático"
        '
        'TabPermisos
        '
        Me.TabPermisos.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabPermisos.Flags = 65534
        Me.TabPermisos.LastVisibleSet = True
        Me.TabPermisos.MinimumSize = New System.Drawing.Size(50, 50)
        Me.TabPermisos.Name = "TabPermisos"
        Me.TabPermisos.Size = New System.Drawing.Size(567, 509)
        Me.TabPermisos.Text = "Permisos"
        Me.TabPermisos.ToolTipTitle = "Page ToolTip"
        Me.TabPermisos.UniqueName = "E9EC92D0892A4E63F49B6B6C287D71C7"
        '
        'FrmObjeto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "FrmObjeto"
        Me.Size = New System.Drawing.Size(675, 511)
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        CType(Me.TabDef, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDef.ResumeLayout(False)
        Me.TabDef.PerformLayout()
        CType(Me.grpWhere.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpWhere.Panel.ResumeLayout(False)
        CType(Me.grpWhere, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpWhere.ResumeLayout(False)
        CType(Me.grpSelect.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSelect.Panel.ResumeLayout(False)
        CType(Me.grpSelect, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSelect.ResumeLayout(False)
        CType(Me.comboTipo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabLOV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabLOV.ResumeLayout(False)
        Me.TabLOV.PerformLayout()
        CType(Me.KryptonHeaderGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup1.Panel.ResumeLayout(False)
        CType(Me.KryptonHeaderGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup1.ResumeLayout(False)
        CType(Me.TabFiltros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabFiltros.ResumeLayout(False)
        CType(Me.panelFiltros.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panelFiltros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelFiltros.ResumeLayout(False)
        CType(Me.panelCatalogoFiltros.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panelCatalogoFiltros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelCatalogoFiltros.ResumeLayout(False)
        CType(Me.TabFormato, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabAvanzado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAvanzado.ResumeLayout(False)
        Me.TabAvanzado.PerformLayout()
        CType(Me.groupDimGeo.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupDimGeo.Panel.ResumeLayout(False)
        CType(Me.groupDimGeo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupDimGeo.ResumeLayout(False)
        CType(Me.comboDimensionTiempo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabETL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabETL.ResumeLayout(False)
        Me.TabETL.PerformLayout()
        CType(Me.ComboTipoDatoDB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabPermisos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TabControl1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents TabDef As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents TabFiltros As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents TabFormato As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents TabLOV As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents TabAvanzado As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents TabETL As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents grpWhere As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents synWhere As QWhale.Editor.SyntaxEdit
    Friend WithEvents grpSelect As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents synSelect As QWhale.Editor.SyntaxEdit
    Friend WithEvents txtNombreCorto As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label10 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkAutoNombreCorto As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents Label6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtNombre As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents comboTipo As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents LOVList As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Friend WithEvents chkActualizarLovCadaVez As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkLOV As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents Label9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents comboDimensionTiempo As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents txtTablaPrincipal As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label16 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label11 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtLongitud As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents CheckAutonombreETL As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents txtPrecision As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label13 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label14 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtNombreETL As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents CheckAutoTipoDatoETL As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents Label8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TextBox1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents ComboTipoDatoDB As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents Label12 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkID As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents LanguageParser1 As QWhale.Syntax.Schemes.LanguageParser
    Friend WithEvents btnFrom As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Private WithEvents panelFiltros As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Private WithEvents panelCatalogoFiltros As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Private WithEvents KryptonHeaderGroup1 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents btnActualizarLov As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents txtIdentificadorPreferido As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtOrderBy As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btnOrderBy As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents txtIdentificadorUnico As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btnIdentificadorUnico As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtTablaAdicional As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btnTablaAdicional As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtIdentificadorEstatico As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDesc As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkDimGeografica As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents OKButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents groupDimGeo As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents synDimGeo As QWhale.Editor.SyntaxEdit
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkOculto As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents TabPermisos As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkFiltrarAlSeleccionar As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
End Class
End Namespace
