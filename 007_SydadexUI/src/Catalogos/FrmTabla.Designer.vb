Namespace Catalogos
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTabla
    Inherits System.Windows.Forms.UserControl

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTabla))
        Me.KryptonGroupWhere = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.txtWhere = New QWhale.Editor.SyntaxEdit(Me.components)
        Me.LanguageParser1 = New QWhale.Syntax.Schemes.LanguageParser()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.txtCamposOrdenacion = New QWhale.Editor.SyntaxEdit(Me.components)
        Me.Label1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtAlias = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtNombreTabla = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.Label3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtEsquema = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.chkClausulaWhere = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.TabControl1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.TabPropiedades = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonHeader1 = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.klbCampos = New ComponentFactory.Krypton.Toolkit.KryptonListBox()
        Me.TabTipoTabla = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.TabTabla = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.Panel7 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.Label11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtBaseDatos = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.Label4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TabTablaDerivada = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.Panel8 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.btnVerificarDerivada = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtSQLDerivada = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtAliasDerivada = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.Label23 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label22 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TabAdicionales = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonWrapLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.txtAdicional3 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnAdicional3 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.txtAdicional2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnAdicional2 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.Label26 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label25 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtAdicional1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnAdicional1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.Label24 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtTablaDetalle = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnTablaDetalle = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.Label14 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TabPageVerificar = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.tabTiempo = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.panelTablaTiempo = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonWrapLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.txtCampoMes = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnCampoMes = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.txtCampoTrimestre = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnCampoTrimestre = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.txtCampoYear = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnCampoAnyo = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.pUsuarioInactivo = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.icoWarning = New System.Windows.Forms.PictureBox()
        Me.KryptonWrapLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.chkTablatiempo = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.TabDataProfiling = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.pProfiling = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.btnEjecutarDP = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ComboCampoDP = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.Label12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TabContenido = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.panelSincronizar = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.btnActualizarTabla = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.dgContenido = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.txtNumRegistros = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnContarRegistros = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.Label5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TabInfo = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.Label2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtDescripcion = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        CType(Me.KryptonGroupWhere, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroupWhere.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroupWhere.Panel.SuspendLayout()
        Me.KryptonGroupWhere.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        CType(Me.TabPropiedades, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPropiedades.SuspendLayout()
        CType(Me.TabTipoTabla, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabTipoTabla.SuspendLayout()
        CType(Me.TabTabla, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabTabla.SuspendLayout()
        CType(Me.Panel7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        CType(Me.TabTablaDerivada, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabTablaDerivada.SuspendLayout()
        CType(Me.Panel8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        CType(Me.TabAdicionales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAdicionales.SuspendLayout()
        CType(Me.TabPageVerificar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabTiempo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabTiempo.SuspendLayout()
        CType(Me.panelTablaTiempo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelTablaTiempo.SuspendLayout()
        CType(Me.pUsuarioInactivo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pUsuarioInactivo.SuspendLayout()
        CType(Me.icoWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabDataProfiling, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDataProfiling.SuspendLayout()
        CType(Me.pProfiling, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboCampoDP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabContenido, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabContenido.SuspendLayout()
        CType(Me.panelSincronizar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panelSincronizar.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelSincronizar.Panel.SuspendLayout()
        Me.panelSincronizar.SuspendLayout()
        CType(Me.dgContenido, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonGroupWhere
        '
        resources.ApplyResources(Me.KryptonGroupWhere, "KryptonGroupWhere")
        Me.KryptonGroupWhere.Name = "KryptonGroupWhere"
        '
        'KryptonGroupWhere.Panel
        '
        Me.KryptonGroupWhere.Panel.Controls.Add(Me.txtWhere)
        resources.ApplyResources(Me.KryptonGroupWhere.Panel, "KryptonGroupWhere.Panel")
        '
        'txtWhere
        '
        Me.txtWhere.BackColor = System.Drawing.SystemColors.Window
        Me.txtWhere.BorderStyle = QWhale.Common.EditBorderStyle.None
        Me.txtWhere.Braces.BracesOptions = QWhale.Editor.TextSource.BracesOptions.Highlight
        Me.txtWhere.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.txtWhere, "txtWhere")
        Me.txtWhere.Gutter.Options = QWhale.Editor.GutterOptions.None
        Me.txtWhere.Gutter.Visible = False
        Me.txtWhere.Lexer = Me.LanguageParser1
        Me.txtWhere.Name = "txtWhere"
        '
        'LanguageParser1
        '
        Me.LanguageParser1.DefaultState = 0
        Me.LanguageParser1.XmlScheme = resources.GetString("LanguageParser1.XmlScheme")
        '
        'KryptonGroup1
        '
        resources.ApplyResources(Me.KryptonGroup1, "KryptonGroup1")
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtCamposOrdenacion)
        resources.ApplyResources(Me.KryptonGroup1.Panel, "KryptonGroup1.Panel")
        '
        'txtCamposOrdenacion
        '
        Me.txtCamposOrdenacion.BackColor = System.Drawing.SystemColors.Window
        Me.txtCamposOrdenacion.BorderStyle = QWhale.Common.EditBorderStyle.None
        Me.txtCamposOrdenacion.Braces.BracesOptions = QWhale.Editor.TextSource.BracesOptions.Highlight
        Me.txtCamposOrdenacion.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.txtCamposOrdenacion, "txtCamposOrdenacion")
        Me.txtCamposOrdenacion.Gutter.Options = QWhale.Editor.GutterOptions.None
        Me.txtCamposOrdenacion.Gutter.Visible = False
        Me.txtCamposOrdenacion.Lexer = Me.LanguageParser1
        Me.txtCamposOrdenacion.Name = "txtCamposOrdenacion"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.Label1.Values.Text = resources.GetString("Label1.Values.Text")
        '
        'txtAlias
        '
        resources.ApplyResources(Me.txtAlias, "txtAlias")
        Me.txtAlias.Name = "txtAlias"
        '
        'txtNombreTabla
        '
        resources.ApplyResources(Me.txtNombreTabla, "txtNombreTabla")
        Me.txtNombreTabla.Name = "txtNombreTabla"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.Label3.Values.Text = resources.GetString("Label3.Values.Text")
        '
        'txtEsquema
        '
        resources.ApplyResources(Me.txtEsquema, "txtEsquema")
        Me.txtEsquema.Name = "txtEsquema"
        '
        'chkClausulaWhere
        '
        resources.ApplyResources(Me.chkClausulaWhere, "chkClausulaWhere")
        Me.chkClausulaWhere.Name = "chkClausulaWhere"
        Me.chkClausulaWhere.Values.Text = resources.GetString("chkClausulaWhere.Values.Text")
        '
        'TabControl1
        '
        Me.TabControl1.Bar.BarOrientation = ComponentFactory.Krypton.Toolkit.VisualOrientation.Left
        Me.TabControl1.Bar.ItemOrientation = ComponentFactory.Krypton.Toolkit.ButtonOrientation.FixedTop
        Me.TabControl1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.TabControl1.Button.ContextButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.TabControl1.Button.NextButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.TabPropiedades, Me.TabPageVerificar, Me.tabTiempo, Me.TabDataProfiling, Me.TabContenido, Me.TabInfo})
        Me.TabControl1.SelectedIndex = 1
        '
        'TabPropiedades
        '
        Me.TabPropiedades.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabPropiedades.Controls.Add(Me.KryptonHeader1)
        Me.TabPropiedades.Controls.Add(Me.klbCampos)
        Me.TabPropiedades.Controls.Add(Me.TabTipoTabla)
        Me.TabPropiedades.Controls.Add(Me.txtTablaDetalle)
        Me.TabPropiedades.Controls.Add(Me.Label14)
        Me.TabPropiedades.Flags = 65534
        Me.TabPropiedades.LastVisibleSet = True
        resources.ApplyResources(Me.TabPropiedades, "TabPropiedades")
        Me.TabPropiedades.Name = "TabPropiedades"
        Me.TabPropiedades.UniqueName = "D6639FA74FF240FCECB7E25DB1C5BE5E"
        '
        'KryptonHeader1
        '
        resources.ApplyResources(Me.KryptonHeader1, "KryptonHeader1")
        Me.KryptonHeader1.HeaderStyle = ComponentFactory.Krypton.Toolkit.HeaderStyle.DockInactive
        Me.KryptonHeader1.Name = "KryptonHeader1"
        Me.KryptonHeader1.Values.Description = resources.GetString("KryptonHeader1.Values.Description")
        Me.KryptonHeader1.Values.Heading = resources.GetString("KryptonHeader1.Values.Heading")
        Me.KryptonHeader1.Values.Image = CType(resources.GetObject("KryptonHeader1.Values.Image"), System.Drawing.Image)
        '
        'klbCampos
        '
        resources.ApplyResources(Me.klbCampos, "klbCampos")
        Me.klbCampos.Name = "klbCampos"
        '
        'TabTipoTabla
        '
        Me.TabTipoTabla.AllowTabFocus = False
        Me.TabTipoTabla.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.TabTipoTabla.Button.ContextButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        resources.ApplyResources(Me.TabTipoTabla, "TabTipoTabla")
        Me.TabTipoTabla.Name = "TabTipoTabla"
        Me.TabTipoTabla.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.BarCheckButtonGroupInside
        Me.TabTipoTabla.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.TabTabla, Me.TabTablaDerivada, Me.TabAdicionales})
        Me.TabTipoTabla.SelectedIndex = 2
        '
        'TabTabla
        '
        Me.TabTabla.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabTabla.Controls.Add(Me.Panel7)
        Me.TabTabla.Flags = 65534
        Me.TabTabla.LastVisibleSet = True
        resources.ApplyResources(Me.TabTabla, "TabTabla")
        Me.TabTabla.Name = "TabTabla"
        Me.TabTabla.UniqueName = "B2A87CC33FA6420E8683862DAD381A2B"
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.KryptonGroupWhere)
        Me.Panel7.Controls.Add(Me.Label11)
        Me.Panel7.Controls.Add(Me.txtBaseDatos)
        Me.Panel7.Controls.Add(Me.Label3)
        Me.Panel7.Controls.Add(Me.txtEsquema)
        Me.Panel7.Controls.Add(Me.txtAlias)
        Me.Panel7.Controls.Add(Me.chkClausulaWhere)
        Me.Panel7.Controls.Add(Me.Label1)
        Me.Panel7.Controls.Add(Me.Label4)
        Me.Panel7.Controls.Add(Me.txtNombreTabla)
        resources.ApplyResources(Me.Panel7, "Panel7")
        Me.Panel7.Name = "Panel7"
        Me.Panel7.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        Me.Label11.Values.Text = resources.GetString("Label11.Values.Text")
        '
        'txtBaseDatos
        '
        resources.ApplyResources(Me.txtBaseDatos, "txtBaseDatos")
        Me.txtBaseDatos.Name = "txtBaseDatos"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.Label4.Values.Text = resources.GetString("Label4.Values.Text")
        '
        'TabTablaDerivada
        '
        Me.TabTablaDerivada.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabTablaDerivada.Controls.Add(Me.Panel8)
        Me.TabTablaDerivada.Flags = 65534
        Me.TabTablaDerivada.LastVisibleSet = True
        resources.ApplyResources(Me.TabTablaDerivada, "TabTablaDerivada")
        Me.TabTablaDerivada.Name = "TabTablaDerivada"
        Me.TabTablaDerivada.UniqueName = "0AA527E20CFF4A4850A9AD7A6266D9F7"
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.btnVerificarDerivada)
        Me.Panel8.Controls.Add(Me.txtSQLDerivada)
        Me.Panel8.Controls.Add(Me.txtAliasDerivada)
        Me.Panel8.Controls.Add(Me.Label23)
        Me.Panel8.Controls.Add(Me.Label22)
        resources.ApplyResources(Me.Panel8, "Panel8")
        Me.Panel8.Name = "Panel8"
        Me.Panel8.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        '
        'btnVerificarDerivada
        '
        resources.ApplyResources(Me.btnVerificarDerivada, "btnVerificarDerivada")
        Me.btnVerificarDerivada.Name = "btnVerificarDerivada"
        Me.btnVerificarDerivada.Values.Text = resources.GetString("btnVerificarDerivada.Values.Text")
        '
        'txtSQLDerivada
        '
        Me.txtSQLDerivada.AcceptsReturn = True
        Me.txtSQLDerivada.AcceptsTab = True
        resources.ApplyResources(Me.txtSQLDerivada, "txtSQLDerivada")
        Me.txtSQLDerivada.Name = "txtSQLDerivada"
        '
        'txtAliasDerivada
        '
        resources.ApplyResources(Me.txtAliasDerivada, "txtAliasDerivada")
        Me.txtAliasDerivada.Name = "txtAliasDerivada"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Name = "Label23"
        Me.Label23.Values.Text = resources.GetString("Label23.Values.Text")
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        Me.Label22.Values.Text = resources.GetString("Label22.Values.Text")
        '
        'TabAdicionales
        '
        Me.TabAdicionales.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabAdicionales.Controls.Add(Me.KryptonWrapLabel1)
        Me.TabAdicionales.Controls.Add(Me.txtAdicional3)
        Me.TabAdicionales.Controls.Add(Me.txtAdicional2)
        Me.TabAdicionales.Controls.Add(Me.Label26)
        Me.TabAdicionales.Controls.Add(Me.Label25)
        Me.TabAdicionales.Controls.Add(Me.txtAdicional1)
        Me.TabAdicionales.Controls.Add(Me.Label24)
        Me.TabAdicionales.Flags = 65534
        Me.TabAdicionales.LastVisibleSet = True
        resources.ApplyResources(Me.TabAdicionales, "TabAdicionales")
        Me.TabAdicionales.Name = "TabAdicionales"
        Me.TabAdicionales.UniqueName = "831B41BBF2C74627C7B8C0305CA70F87"
        '
        'KryptonWrapLabel1
        '
        resources.ApplyResources(Me.KryptonWrapLabel1, "KryptonWrapLabel1")
        Me.KryptonWrapLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.KryptonWrapLabel1.Name = "KryptonWrapLabel1"
        '
        'txtAdicional3
        '
        resources.ApplyResources(Me.txtAdicional3, "txtAdicional3")
        Me.txtAdicional3.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnAdicional3})
        Me.txtAdicional3.Name = "txtAdicional3"
        Me.txtAdicional3.ReadOnly = True
        Me.btnAdicional3.Image = Global.Sydadex.UI.My.Resources.Resources.btnEdit
        Me.btnAdicional3.UniqueName = "383E9C1C50854F6976BC8A81DB03F067"
        '
        'txtAdicional2
        '
        resources.ApplyResources(Me.txtAdicional2, "txtAdicional2")
        Me.txtAdicional2.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnAdicional2})
        Me.txtAdicional2.Name = "txtAdicional2"
        Me.txtAdicional2.ReadOnly = True
        Me.btnAdicional2.Image = Global.Sydadex.UI.My.Resources.Resources.btnEdit
        Me.btnAdicional2.UniqueName = "5540F8DCD9BC46F8CAB2A67C39E1681E"
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        Me.Label26.Values.Text = resources.GetString("Label26.Values.Text")
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        Me.Label25.Values.Text = resources.GetString("Label25.Values.Text")
        '
        'txtAdicional1
        '
        resources.ApplyResources(Me.txtAdicional1, "txtAdicional1")
        Me.txtAdicional1.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnAdicional1})
        Me.txtAdicional1.Name = "txtAdicional1"
        Me.txtAdicional1.ReadOnly = True
        Me.btnAdicional1.Image = Global.Sydadex.UI.My.Resources.Resources.btnEdit
        Me.btnAdicional1.UniqueName = "AA40664B352348507D8155AC8E16D8BC"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        Me.Label24.Values.Text = resources.GetString("Label24.Values.Text")
        '
        'txtTablaDetalle
        '
        resources.ApplyResources(Me.txtTablaDetalle, "txtTablaDetalle")
        Me.txtTablaDetalle.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnTablaDetalle})
        Me.txtTablaDetalle.Name = "txtTablaDetalle"
        Me.txtTablaDetalle.ReadOnly = True
        Me.btnTablaDetalle.Image = Global.Sydadex.UI.My.Resources.Resources.btnEdit
        Me.btnTablaDetalle.UniqueName = "4C08C598BE564585878F778DE28B10B7"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        Me.Label14.Values.Text = resources.GetString("Label14.Values.Text")
        '
        'TabPageVerificar
        '
        Me.TabPageVerificar.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabPageVerificar.Flags = 65534
        Me.TabPageVerificar.LastVisibleSet = True
        resources.ApplyResources(Me.TabPageVerificar, "TabPageVerificar")
        Me.TabPageVerificar.Name = "TabPageVerificar"
        Me.TabPageVerificar.UniqueName = "965244F086A54256B2970F2FEE609390"
        '
        'tabTiempo
        '
        Me.tabTiempo.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.tabTiempo.Controls.Add(Me.panelTablaTiempo)
        Me.tabTiempo.Controls.Add(Me.pUsuarioInactivo)
        Me.tabTiempo.Controls.Add(Me.chkTablatiempo)
        Me.tabTiempo.Flags = 65534
        Me.tabTiempo.LastVisibleSet = True
        resources.ApplyResources(Me.tabTiempo, "tabTiempo")
        Me.tabTiempo.Name = "tabTiempo"
        Me.tabTiempo.UniqueName = "3E9F2C66123149521BB62916AC3FBE96"
        '
        'panelTablaTiempo
        '
        resources.ApplyResources(Me.panelTablaTiempo, "panelTablaTiempo")
        Me.panelTablaTiempo.Controls.Add(Me.KryptonGroup1)
        Me.panelTablaTiempo.Controls.Add(Me.KryptonWrapLabel2)
        Me.panelTablaTiempo.Controls.Add(Me.txtCampoMes)
        Me.panelTablaTiempo.Controls.Add(Me.txtCampoTrimestre)
        Me.panelTablaTiempo.Controls.Add(Me.txtCampoYear)
        Me.panelTablaTiempo.Controls.Add(Me.KryptonLabel1)
        Me.panelTablaTiempo.Controls.Add(Me.KryptonLabel2)
        Me.panelTablaTiempo.Controls.Add(Me.KryptonLabel3)
        Me.panelTablaTiempo.Controls.Add(Me.KryptonLabel4)
        Me.panelTablaTiempo.Name = "panelTablaTiempo"
        Me.panelTablaTiempo.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        '
        'KryptonWrapLabel2
        '
        resources.ApplyResources(Me.KryptonWrapLabel2, "KryptonWrapLabel2")
        Me.KryptonWrapLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.KryptonWrapLabel2.Name = "KryptonWrapLabel2"
        '
        'txtCampoMes
        '
        resources.ApplyResources(Me.txtCampoMes, "txtCampoMes")
        Me.txtCampoMes.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnCampoMes})
        Me.txtCampoMes.Name = "txtCampoMes"
        Me.txtCampoMes.ReadOnly = True
        Me.btnCampoMes.Image = Global.Sydadex.UI.My.Resources.Resources.btnEdit
        Me.btnCampoMes.UniqueName = "AA40664B352348507D8155AC8E16D8BC"
        '
        'txtCampoTrimestre
        '
        resources.ApplyResources(Me.txtCampoTrimestre, "txtCampoTrimestre")
        Me.txtCampoTrimestre.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnCampoTrimestre})
        Me.txtCampoTrimestre.Name = "txtCampoTrimestre"
        Me.txtCampoTrimestre.ReadOnly = True
        Me.btnCampoTrimestre.Image = Global.Sydadex.UI.My.Resources.Resources.btnEdit
        Me.btnCampoTrimestre.UniqueName = "AA40664B352348507D8155AC8E16D8BC"
        '
        'txtCampoYear
        '
        resources.ApplyResources(Me.txtCampoYear, "txtCampoYear")
        Me.txtCampoYear.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnCampoAnyo})
        Me.txtCampoYear.Name = "txtCampoYear"
        Me.txtCampoYear.ReadOnly = True
        Me.btnCampoAnyo.Image = Global.Sydadex.UI.My.Resources.Resources.btnEdit
        Me.btnCampoAnyo.UniqueName = "AA40664B352348507D8155AC8E16D8BC"
        '
        'KryptonLabel1
        '
        resources.ApplyResources(Me.KryptonLabel1, "KryptonLabel1")
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Values.Text = resources.GetString("KryptonLabel1.Values.Text")
        '
        'KryptonLabel2
        '
        resources.ApplyResources(Me.KryptonLabel2, "KryptonLabel2")
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Values.Text = resources.GetString("KryptonLabel2.Values.Text")
        '
        'KryptonLabel3
        '
        resources.ApplyResources(Me.KryptonLabel3, "KryptonLabel3")
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Values.Text = resources.GetString("KryptonLabel3.Values.Text")
        '
        'KryptonLabel4
        '
        resources.ApplyResources(Me.KryptonLabel4, "KryptonLabel4")
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Values.Text = resources.GetString("KryptonLabel4.Values.Text")
        '
        'pUsuarioInactivo
        '
        resources.ApplyResources(Me.pUsuarioInactivo, "pUsuarioInactivo")
        Me.pUsuarioInactivo.Controls.Add(Me.icoWarning)
        Me.pUsuarioInactivo.Controls.Add(Me.KryptonWrapLabel8)
        Me.pUsuarioInactivo.Name = "pUsuarioInactivo"
        Me.pUsuarioInactivo.StateCommon.Color1 = System.Drawing.Color.Transparent
        '
        'icoWarning
        '
        Me.icoWarning.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.icoWarning, "icoWarning")
        Me.icoWarning.Name = "icoWarning"
        Me.icoWarning.TabStop = False
        '
        'KryptonWrapLabel8
        '
        resources.ApplyResources(Me.KryptonWrapLabel8, "KryptonWrapLabel8")
        Me.KryptonWrapLabel8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.KryptonWrapLabel8.Name = "KryptonWrapLabel8"
        '
        'chkTablatiempo
        '
        resources.ApplyResources(Me.chkTablatiempo, "chkTablatiempo")
        Me.chkTablatiempo.Name = "chkTablatiempo"
        Me.chkTablatiempo.Values.Text = resources.GetString("chkTablatiempo.Values.Text")
        '
        'TabDataProfiling
        '
        Me.TabDataProfiling.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabDataProfiling.Controls.Add(Me.pProfiling)
        Me.TabDataProfiling.Controls.Add(Me.btnEjecutarDP)
        Me.TabDataProfiling.Controls.Add(Me.ComboCampoDP)
        Me.TabDataProfiling.Controls.Add(Me.Label12)
        Me.TabDataProfiling.Flags = 65534
        Me.TabDataProfiling.LastVisibleSet = True
        resources.ApplyResources(Me.TabDataProfiling, "TabDataProfiling")
        Me.TabDataProfiling.Name = "TabDataProfiling"
        Me.TabDataProfiling.UniqueName = "988CC6BF243F4294F49F23A57E983935"
        '
        'pProfiling
        '
        resources.ApplyResources(Me.pProfiling, "pProfiling")
        Me.pProfiling.Name = "pProfiling"
        '
        'btnEjecutarDP
        '
        resources.ApplyResources(Me.btnEjecutarDP, "btnEjecutarDP")
        Me.btnEjecutarDP.Name = "btnEjecutarDP"
        Me.btnEjecutarDP.Values.Text = resources.GetString("btnEjecutarDP.Values.Text")
        '
        'ComboCampoDP
        '
        Me.ComboCampoDP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCampoDP.DropDownWidth = 197
        Me.ComboCampoDP.FormattingEnabled = True
        resources.ApplyResources(Me.ComboCampoDP, "ComboCampoDP")
        Me.ComboCampoDP.Name = "ComboCampoDP"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        Me.Label12.Values.Text = resources.GetString("Label12.Values.Text")
        '
        'TabContenido
        '
        Me.TabContenido.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabContenido.Controls.Add(Me.panelSincronizar)
        Me.TabContenido.Controls.Add(Me.txtNumRegistros)
        Me.TabContenido.Controls.Add(Me.Label5)
        Me.TabContenido.Flags = 65534
        Me.TabContenido.LastVisibleSet = True
        resources.ApplyResources(Me.TabContenido, "TabContenido")
        Me.TabContenido.Name = "TabContenido"
        Me.TabContenido.UniqueName = "5C3FF1D3EFF545413EB9CBF358D3E9F6"
        '
        'panelSincronizar
        '
        resources.ApplyResources(Me.panelSincronizar, "panelSincronizar")
        Me.panelSincronizar.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.btnActualizarTabla})
        Me.panelSincronizar.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.DockInactive
        Me.panelSincronizar.HeaderVisibleSecondary = False
        Me.panelSincronizar.Name = "panelSincronizar"
        '
        'panelSincronizar.Panel
        '
        Me.panelSincronizar.Panel.Controls.Add(Me.dgContenido)
        Me.panelSincronizar.ValuesPrimary.Heading = resources.GetString("panelSincronizar.ValuesPrimary.Heading")
        Me.panelSincronizar.ValuesPrimary.Image = CType(resources.GetObject("panelSincronizar.ValuesPrimary.Image"), System.Drawing.Image)
        Me.panelSincronizar.ValuesSecondary.Heading = resources.GetString("panelSincronizar.ValuesSecondary.Heading")
        Me.btnActualizarTabla.Image = Global.Sydadex.UI.My.Resources.Resources.refresh
        resources.ApplyResources(Me.btnActualizarTabla, "btnActualizarTabla")
        Me.btnActualizarTabla.UniqueName = "2B48979988B9491525BB3FDE44883690"
        '
        'dgContenido
        '
        Me.dgContenido.AllowUserToAddRows = False
        Me.dgContenido.AllowUserToDeleteRows = False
        resources.ApplyResources(Me.dgContenido, "dgContenido")
        Me.dgContenido.GridStyles.Style = ComponentFactory.Krypton.Toolkit.DataGridViewStyle.Mixed
        Me.dgContenido.GridStyles.StyleBackground = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet
        Me.dgContenido.Name = "dgContenido"
        Me.dgContenido.ReadOnly = True
        Me.dgContenido.RowHeadersVisible = False
        '
        'txtNumRegistros
        '
        resources.ApplyResources(Me.txtNumRegistros, "txtNumRegistros")
        Me.txtNumRegistros.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnContarRegistros})
        Me.txtNumRegistros.Name = "txtNumRegistros"
        '
        'btnContarRegistros
        '
        resources.ApplyResources(Me.btnContarRegistros, "btnContarRegistros")
        Me.btnContarRegistros.UniqueName = "DC2DABCF8ED4403B9CBEB6854B13369C"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        Me.Label5.Values.Text = resources.GetString("Label5.Values.Text")
        '
        'TabInfo
        '
        Me.TabInfo.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabInfo.Controls.Add(Me.Label2)
        Me.TabInfo.Controls.Add(Me.txtDescripcion)
        Me.TabInfo.Flags = 65534
        Me.TabInfo.LastVisibleSet = True
        resources.ApplyResources(Me.TabInfo, "TabInfo")
        Me.TabInfo.Name = "TabInfo"
        Me.TabInfo.UniqueName = "E860F113AAFA4E393A93E5F4ABAE2E6B"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.Label2.Values.Text = resources.GetString("Label2.Values.Text")
        '
        'txtDescripcion
        '
        resources.ApplyResources(Me.txtDescripcion, "txtDescripcion")
        Me.txtDescripcion.Name = "txtDescripcion"
        '
        'FrmTabla
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "FrmTabla"
        CType(Me.KryptonGroupWhere.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupWhere.Panel.ResumeLayout(False)
        CType(Me.KryptonGroupWhere, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupWhere.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        CType(Me.TabPropiedades, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPropiedades.ResumeLayout(False)
        Me.TabPropiedades.PerformLayout()
        CType(Me.TabTipoTabla, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabTipoTabla.ResumeLayout(False)
        CType(Me.TabTabla, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabTabla.ResumeLayout(False)
        CType(Me.Panel7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.TabTablaDerivada, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabTablaDerivada.ResumeLayout(False)
        CType(Me.Panel8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.TabAdicionales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAdicionales.ResumeLayout(False)
        Me.TabAdicionales.PerformLayout()
        CType(Me.TabPageVerificar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabTiempo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabTiempo.ResumeLayout(False)
        Me.tabTiempo.PerformLayout()
        CType(Me.panelTablaTiempo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelTablaTiempo.ResumeLayout(False)
        Me.panelTablaTiempo.PerformLayout()
        CType(Me.pUsuarioInactivo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pUsuarioInactivo.ResumeLayout(False)
        CType(Me.icoWarning, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabDataProfiling, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDataProfiling.ResumeLayout(False)
        Me.TabDataProfiling.PerformLayout()
        CType(Me.pProfiling, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboCampoDP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabContenido, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabContenido.ResumeLayout(False)
        Me.TabContenido.PerformLayout()
        CType(Me.panelSincronizar.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelSincronizar.Panel.ResumeLayout(False)
        CType(Me.panelSincronizar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelSincronizar.ResumeLayout(False)
        CType(Me.dgContenido, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabInfo.ResumeLayout(False)
        Me.TabInfo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabTiempo As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkTablatiempo As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents panelTablaTiempo As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents txtCamposOrdenacion As QWhale.Editor.SyntaxEdit
    Private WithEvents KryptonWrapLabel2 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents txtCampoMes As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btnCampoMes As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents txtCampoTrimestre As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btnCampoTrimestre As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents txtCampoYear As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btnCampoAnyo As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents pUsuarioInactivo As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents icoWarning As System.Windows.Forms.PictureBox
    Private WithEvents KryptonWrapLabel8 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Dim ucVerificarTabla As TabVerificarTabla = New TabVerificarTabla
    Friend WithEvents Label1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtAlias As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtNombreTabla As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtEsquema As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents chkClausulaWhere As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents TabPropiedades As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents Label4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TabControl1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Public WithEvents TabContenido As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents Label11 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TabPageVerificar As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents TabDataProfiling As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents ComboCampoDP As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents Label12 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnEjecutarDP As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtTablaDetalle As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label14 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TabInfo As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents Label2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDescripcion As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents TabTipoTabla As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents TabTabla As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents Panel7 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents TabTablaDerivada As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents Panel8 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents txtSQLDerivada As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtAliasDerivada As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label23 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label22 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnVerificarDerivada As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents TabAdicionales As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents txtAdicional3 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtAdicional2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label26 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label25 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtAdicional1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label24 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents pProfiling As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonWrapLabel1 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents txtNumRegistros As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents klbCampos As ComponentFactory.Krypton.Toolkit.KryptonListBox

    Const ColumnSqlLibre As String = "SQL_LIBRE"
    Friend WithEvents LanguageParser1 As QWhale.Syntax.Schemes.LanguageParser
    Friend WithEvents KryptonGroupWhere As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents txtWhere As QWhale.Editor.SyntaxEdit
    Friend WithEvents btnAdicional3 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents btnAdicional2 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents btnAdicional1 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents btnTablaDetalle As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents btnContarRegistros As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents KryptonHeader1 As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Friend WithEvents dgContenido As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Private WithEvents panelSincronizar As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents btnActualizarTabla As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents txtBaseDatos As ComponentFactory.Krypton.Toolkit.KryptonTextBox

End Class
End Namespace
