Namespace Repositorio
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRepositorio
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmRepositorio))
        Me.TabControl1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.TabDef = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkModoMonoAplicacion = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cboPaletaColores = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.grpIcono = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.Label3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnLogoPredeterminado = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.Label1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picLogo48 = New System.Windows.Forms.PictureBox()
        Me.picLogo32 = New System.Windows.Forms.PictureBox()
        Me.lblNombre = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtNombre = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.TabCorreo = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.GroupBox1 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.KryptonWrapLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.chkAutentificacion = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.txtPasswordSMTP = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtUsuarioSMTP = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.Label8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtHostSMTP = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.Label6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TabAvanzado = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkNoGuardarCubosServidor = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonGroupBox1 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.KryptonWrapLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.cboTimeout = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.txtWSrepo = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.cboMessageSize = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.btnReconectar = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonWrapLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.KryptonWrapLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.KryptonWrapLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.KryptonWrapLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.TabMasAvanzado = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkLog = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkBeta = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.btnExplorar = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnExportar = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnExplorarLocal = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        CType(Me.TabDef, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDef.SuspendLayout()
        CType(Me.cboPaletaColores, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpIcono, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpIcono.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpIcono.Panel.SuspendLayout()
        Me.grpIcono.SuspendLayout()
        CType(Me.picLogo48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogo32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabCorreo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabCorreo.SuspendLayout()
        CType(Me.GroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBox1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.Panel.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.TabAvanzado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAvanzado.SuspendLayout()
        CType(Me.KryptonGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroupBox1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroupBox1.Panel.SuspendLayout()
        Me.KryptonGroupBox1.SuspendLayout()
        CType(Me.TabMasAvanzado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabMasAvanzado.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Bar.BarMapExtraText = ComponentFactory.Krypton.Navigator.MapKryptonPageText.None
        Me.TabControl1.Bar.BarMapImage = CType(resources.GetObject("TabControl1.Bar.BarMapImage"), ComponentFactory.Krypton.Navigator.MapKryptonPageImage)
        Me.TabControl1.Bar.BarMapText = ComponentFactory.Krypton.Navigator.MapKryptonPageText.TextTitle
        Me.TabControl1.Bar.BarOrientation = ComponentFactory.Krypton.Toolkit.VisualOrientation.Left
        Me.TabControl1.Bar.CheckButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.TabControl1.Bar.ItemOrientation = ComponentFactory.Krypton.Toolkit.ButtonOrientation.FixedTop
        Me.TabControl1.Bar.ItemSizing = ComponentFactory.Krypton.Navigator.BarItemSizing.SameHeight
        Me.TabControl1.Bar.TabBorderStyle = ComponentFactory.Krypton.Toolkit.TabBorderStyle.RoundedOutsizeMedium
        Me.TabControl1.Bar.TabStyle = ComponentFactory.Krypton.Toolkit.TabStyle.HighProfile
        Me.TabControl1.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.NextPrevious
        Me.TabControl1.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.RemovePageAndDispose
        Me.TabControl1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.TabControl1.Button.ContextButtonAction = ComponentFactory.Krypton.Navigator.ContextButtonAction.SelectPage
        Me.TabControl1.Button.ContextButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.TabControl1.Button.ContextMenuMapImage = ComponentFactory.Krypton.Navigator.MapKryptonPageImage.Small
        Me.TabControl1.Button.ContextMenuMapText = ComponentFactory.Krypton.Navigator.MapKryptonPageText.TextTitle
        Me.TabControl1.Button.NextButtonAction = ComponentFactory.Krypton.Navigator.DirectionButtonAction.ModeAppropriateAction
        Me.TabControl1.Button.NextButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Logic
        Me.TabControl1.Button.PreviousButtonAction = ComponentFactory.Krypton.Navigator.DirectionButtonAction.ModeAppropriateAction
        Me.TabControl1.Button.PreviousButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Logic
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Group.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.TabControl1.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlClient
        Me.TabControl1.Header.HeaderStyleBar = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.TabControl1.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Primary
        Me.TabControl1.Header.HeaderStyleSecondary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.BarTabGroup
        Me.TabControl1.PageBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.TabControl1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.TabDef, Me.TabCorreo, Me.TabAvanzado, Me.TabMasAvanzado})
        Me.TabControl1.Panel.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelTabHeader
        Me.TabControl1.SelectedIndex = 2
        '
        'TabDef
        '
        Me.TabDef.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabDef.Controls.Add(Me.chkModoMonoAplicacion)
        Me.TabDef.Controls.Add(Me.cboPaletaColores)
        Me.TabDef.Controls.Add(Me.grpIcono)
        Me.TabDef.Controls.Add(Me.lblNombre)
        Me.TabDef.Controls.Add(Me.Label11)
        Me.TabDef.Controls.Add(Me.txtNombre)
        Me.TabDef.Flags = 65534
        Me.TabDef.LastVisibleSet = True
        resources.ApplyResources(Me.TabDef, "TabDef")
        Me.TabDef.Name = "TabDef"
        Me.TabDef.ToolTipStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ToolTip
        Me.TabDef.UniqueName = "781C1DE6BF684431CF88EB1D2BFC2A3F"
        '
        'chkModoMonoAplicacion
        '
        resources.ApplyResources(Me.chkModoMonoAplicacion, "chkModoMonoAplicacion")
        Me.chkModoMonoAplicacion.Name = "chkModoMonoAplicacion"
        Me.chkModoMonoAplicacion.Values.Text = resources.GetString("chkModoMonoAplicacion.Values.Text")
        '
        'cboPaletaColores
        '
        Me.cboPaletaColores.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPaletaColores.DropDownWidth = 126
        Me.cboPaletaColores.FormattingEnabled = True
        resources.ApplyResources(Me.cboPaletaColores, "cboPaletaColores")
        Me.cboPaletaColores.Name = "cboPaletaColores"
        '
        'grpIcono
        '
        Me.grpIcono.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.GroupBoxCaption
        Me.grpIcono.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlGroupBox
        Me.grpIcono.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlGroupBox
        resources.ApplyResources(Me.grpIcono, "grpIcono")
        Me.grpIcono.Name = "grpIcono"
        '
        'grpIcono.Panel
        '
        Me.grpIcono.Panel.Controls.Add(Me.Label3)
        Me.grpIcono.Panel.Controls.Add(Me.Label2)
        Me.grpIcono.Panel.Controls.Add(Me.btnLogoPredeterminado)
        Me.grpIcono.Panel.Controls.Add(Me.Label1)
        Me.grpIcono.Panel.Controls.Add(Me.picLogo48)
        Me.grpIcono.Panel.Controls.Add(Me.picLogo32)
        Me.grpIcono.Values.Heading = resources.GetString("grpIcono.Values.Heading")
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.Label3.Values.Text = resources.GetString("Label3.Values.Text")
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.Label2.Values.Text = resources.GetString("Label2.Values.Text")
        '
        'btnLogoPredeterminado
        '
        resources.ApplyResources(Me.btnLogoPredeterminado, "btnLogoPredeterminado")
        Me.btnLogoPredeterminado.Name = "btnLogoPredeterminado"
        Me.btnLogoPredeterminado.Values.Text = resources.GetString("btnLogoPredeterminado.Values.Text")
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.Label1.Values.Text = resources.GetString("Label1.Values.Text")
        '
        'picLogo48
        '
        Me.picLogo48.BackColor = System.Drawing.Color.White
        Me.picLogo48.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.picLogo48, "picLogo48")
        Me.picLogo48.Name = "picLogo48"
        Me.picLogo48.TabStop = False
        '
        'picLogo32
        '
        Me.picLogo32.BackColor = System.Drawing.Color.White
        Me.picLogo32.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.picLogo32, "picLogo32")
        Me.picLogo32.Name = "picLogo32"
        Me.picLogo32.TabStop = False
        '
        'lblNombre
        '
        resources.ApplyResources(Me.lblNombre, "lblNombre")
        Me.lblNombre.Name = "lblNombre"
        Me.lblNombre.Values.Text = resources.GetString("lblNombre.Values.Text")
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        Me.Label11.Values.Text = resources.GetString("Label11.Values.Text")
        '
        'txtNombre
        '
        resources.ApplyResources(Me.txtNombre, "txtNombre")
        Me.txtNombre.Name = "txtNombre"
        '
        'TabCorreo
        '
        Me.TabCorreo.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabCorreo.Controls.Add(Me.GroupBox1)
        Me.TabCorreo.Flags = 65534
        Me.TabCorreo.LastVisibleSet = True
        resources.ApplyResources(Me.TabCorreo, "TabCorreo")
        Me.TabCorreo.Name = "TabCorreo"
        Me.TabCorreo.ToolTipStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ToolTip
        Me.TabCorreo.UniqueName = "69D7FC3DEE554E757A87C6F5C9990BAA"
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.GroupBoxCaption
        Me.GroupBox1.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlGroupBox
        Me.GroupBox1.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlGroupBox
        Me.GroupBox1.Name = "GroupBox1"
        '
        'GroupBox1.Panel
        '
        Me.GroupBox1.Panel.Controls.Add(Me.KryptonWrapLabel1)
        Me.GroupBox1.Panel.Controls.Add(Me.chkAutentificacion)
        Me.GroupBox1.Panel.Controls.Add(Me.txtPasswordSMTP)
        Me.GroupBox1.Panel.Controls.Add(Me.txtUsuarioSMTP)
        Me.GroupBox1.Panel.Controls.Add(Me.Label8)
        Me.GroupBox1.Panel.Controls.Add(Me.Label7)
        Me.GroupBox1.Panel.Controls.Add(Me.txtHostSMTP)
        Me.GroupBox1.Panel.Controls.Add(Me.Label6)
        Me.GroupBox1.Values.Heading = resources.GetString("GroupBox1.Values.Heading")
        '
        'KryptonWrapLabel1
        '
        resources.ApplyResources(Me.KryptonWrapLabel1, "KryptonWrapLabel1")
        Me.KryptonWrapLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.KryptonWrapLabel1.Name = "KryptonWrapLabel1"
        '
        'chkAutentificacion
        '
        Me.chkAutentificacion.Checked = True
        Me.chkAutentificacion.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.chkAutentificacion, "chkAutentificacion")
        Me.chkAutentificacion.Name = "chkAutentificacion"
        Me.chkAutentificacion.Values.Text = resources.GetString("chkAutentificacion.Values.Text")
        '
        'txtPasswordSMTP
        '
        resources.ApplyResources(Me.txtPasswordSMTP, "txtPasswordSMTP")
        Me.txtPasswordSMTP.Name = "txtPasswordSMTP"
        Me.txtPasswordSMTP.UseSystemPasswordChar = True
        '
        'txtUsuarioSMTP
        '
        resources.ApplyResources(Me.txtUsuarioSMTP, "txtUsuarioSMTP")
        Me.txtUsuarioSMTP.Name = "txtUsuarioSMTP"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        Me.Label8.Values.Text = resources.GetString("Label8.Values.Text")
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        Me.Label7.Values.Text = resources.GetString("Label7.Values.Text")
        '
        'txtHostSMTP
        '
        resources.ApplyResources(Me.txtHostSMTP, "txtHostSMTP")
        Me.txtHostSMTP.Name = "txtHostSMTP"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        Me.Label6.Values.Text = resources.GetString("Label6.Values.Text")
        '
        'TabAvanzado
        '
        Me.TabAvanzado.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabAvanzado.Controls.Add(Me.chkNoGuardarCubosServidor)
        Me.TabAvanzado.Controls.Add(Me.KryptonGroupBox1)
        Me.TabAvanzado.Flags = 65534
        Me.TabAvanzado.LastVisibleSet = True
        resources.ApplyResources(Me.TabAvanzado, "TabAvanzado")
        Me.TabAvanzado.Name = "TabAvanzado"
        Me.TabAvanzado.ToolTipStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ToolTip
        Me.TabAvanzado.UniqueName = "27BA0D5C9E09486ED49126CF5396FBEF"
        '
        'chkNoGuardarCubosServidor
        '
        resources.ApplyResources(Me.chkNoGuardarCubosServidor, "chkNoGuardarCubosServidor")
        Me.chkNoGuardarCubosServidor.Name = "chkNoGuardarCubosServidor"
        Me.chkNoGuardarCubosServidor.Values.Text = resources.GetString("chkNoGuardarCubosServidor.Values.Text")
        '
        'KryptonGroupBox1
        '
        resources.ApplyResources(Me.KryptonGroupBox1, "KryptonGroupBox1")
        Me.KryptonGroupBox1.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.GroupBoxCaption
        Me.KryptonGroupBox1.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlGroupBox
        Me.KryptonGroupBox1.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlGroupBox
        Me.KryptonGroupBox1.Name = "KryptonGroupBox1"
        '
        'KryptonGroupBox1.Panel
        '
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.KryptonWrapLabel2)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.cboTimeout)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.txtWSrepo)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.cboMessageSize)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.btnReconectar)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.KryptonWrapLabel6)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.KryptonWrapLabel3)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.KryptonWrapLabel5)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.KryptonWrapLabel4)
        Me.KryptonGroupBox1.Values.Heading = resources.GetString("KryptonGroupBox1.Values.Heading")
        '
        'KryptonWrapLabel2
        '
        resources.ApplyResources(Me.KryptonWrapLabel2, "KryptonWrapLabel2")
        Me.KryptonWrapLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.KryptonWrapLabel2.Name = "KryptonWrapLabel2"
        '
        'cboTimeout
        '
        resources.ApplyResources(Me.cboTimeout, "cboTimeout")
        Me.cboTimeout.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.cboTimeout.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.cboTimeout.Name = "cboTimeout"
        Me.cboTimeout.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'txtWSrepo
        '
        resources.ApplyResources(Me.txtWSrepo, "txtWSrepo")
        Me.txtWSrepo.Name = "txtWSrepo"
        Me.txtWSrepo.ReadOnly = True
        '
        'cboMessageSize
        '
        resources.ApplyResources(Me.cboMessageSize, "cboMessageSize")
        Me.cboMessageSize.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.cboMessageSize.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.cboMessageSize.Name = "cboMessageSize"
        Me.cboMessageSize.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'btnReconectar
        '
        resources.ApplyResources(Me.btnReconectar, "btnReconectar")
        Me.btnReconectar.Name = "btnReconectar"
        Me.btnReconectar.Values.Text = resources.GetString("btnReconectar.Values.Text")
        '
        'KryptonWrapLabel6
        '
        resources.ApplyResources(Me.KryptonWrapLabel6, "KryptonWrapLabel6")
        Me.KryptonWrapLabel6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.KryptonWrapLabel6.Name = "KryptonWrapLabel6"
        '
        'KryptonWrapLabel3
        '
        resources.ApplyResources(Me.KryptonWrapLabel3, "KryptonWrapLabel3")
        Me.KryptonWrapLabel3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.KryptonWrapLabel3.Name = "KryptonWrapLabel3"
        '
        'KryptonWrapLabel5
        '
        resources.ApplyResources(Me.KryptonWrapLabel5, "KryptonWrapLabel5")
        Me.KryptonWrapLabel5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.KryptonWrapLabel5.Name = "KryptonWrapLabel5"
        '
        'KryptonWrapLabel4
        '
        resources.ApplyResources(Me.KryptonWrapLabel4, "KryptonWrapLabel4")
        Me.KryptonWrapLabel4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.KryptonWrapLabel4.Name = "KryptonWrapLabel4"
        '
        'TabMasAvanzado
        '
        Me.TabMasAvanzado.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabMasAvanzado.Controls.Add(Me.chkLog)
        Me.TabMasAvanzado.Controls.Add(Me.chkBeta)
        Me.TabMasAvanzado.Controls.Add(Me.btnExplorar)
        Me.TabMasAvanzado.Controls.Add(Me.btnExportar)
        Me.TabMasAvanzado.Controls.Add(Me.btnExplorarLocal)
        Me.TabMasAvanzado.Flags = 65534
        Me.TabMasAvanzado.LastVisibleSet = True
        resources.ApplyResources(Me.TabMasAvanzado, "TabMasAvanzado")
        Me.TabMasAvanzado.Name = "TabMasAvanzado"
        Me.TabMasAvanzado.ToolTipStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ToolTip
        Me.TabMasAvanzado.UniqueName = "ECB52211BC2944617F9E7C7D783E669B"
        '
        'chkLog
        '
        resources.ApplyResources(Me.chkLog, "chkLog")
        Me.chkLog.Name = "chkLog"
        Me.chkLog.Values.Text = resources.GetString("chkLog.Values.Text")
        '
        'chkBeta
        '
        resources.ApplyResources(Me.chkBeta, "chkBeta")
        Me.chkBeta.Name = "chkBeta"
        Me.chkBeta.Values.Text = resources.GetString("chkBeta.Values.Text")
        '
        'btnExplorar
        '
        resources.ApplyResources(Me.btnExplorar, "btnExplorar")
        Me.btnExplorar.Name = "btnExplorar"
        Me.btnExplorar.Values.Text = resources.GetString("btnExplorar.Values.Text")
        '
        'btnExportar
        '
        resources.ApplyResources(Me.btnExportar, "btnExportar")
        Me.btnExportar.Name = "btnExportar"
        Me.btnExportar.Values.Text = resources.GetString("btnExportar.Values.Text")
        '
        'btnExplorarLocal
        '
        resources.ApplyResources(Me.btnExplorarLocal, "btnExplorarLocal")
        Me.btnExplorarLocal.Name = "btnExplorarLocal"
        Me.btnExplorarLocal.Values.Text = resources.GetString("btnExplorarLocal.Values.Text")
        '
        'FrmRepositorio
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "FrmRepositorio"
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        CType(Me.TabDef, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDef.ResumeLayout(False)
        Me.TabDef.PerformLayout()
        CType(Me.cboPaletaColores, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpIcono.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpIcono.Panel.ResumeLayout(False)
        Me.grpIcono.Panel.PerformLayout()
        CType(Me.grpIcono, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpIcono.ResumeLayout(False)
        CType(Me.picLogo48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogo32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabCorreo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCorreo.ResumeLayout(False)
        CType(Me.GroupBox1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.Panel.ResumeLayout(False)
        Me.GroupBox1.Panel.PerformLayout()
        CType(Me.GroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.TabAvanzado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAvanzado.ResumeLayout(False)
        Me.TabAvanzado.PerformLayout()
        CType(Me.KryptonGroupBox1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox1.Panel.ResumeLayout(False)
        Me.KryptonGroupBox1.Panel.PerformLayout()
        CType(Me.KryptonGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox1.ResumeLayout(False)
        CType(Me.TabMasAvanzado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabMasAvanzado.ResumeLayout(False)
        Me.TabMasAvanzado.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents TabDef As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents TabCorreo As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents TabAvanzado As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents TabMasAvanzado As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents cboPaletaColores As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents grpIcono As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents Label3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnLogoPredeterminado As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Label1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picLogo48 As System.Windows.Forms.PictureBox
    Friend WithEvents picLogo32 As System.Windows.Forms.PictureBox
    Friend WithEvents lblNombre As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label11 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtNombre As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents GroupBox1 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents KryptonWrapLabel1 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents chkAutentificacion As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents txtPasswordSMTP As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtUsuarioSMTP As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtHostSMTP As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cboTimeout As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents cboMessageSize As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents KryptonWrapLabel6 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents KryptonWrapLabel5 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents KryptonWrapLabel4 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents KryptonWrapLabel3 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents btnReconectar As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonWrapLabel2 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents txtWSrepo As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btnExportar As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnExplorarLocal As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents chkNoGuardarCubosServidor As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonGroupBox1 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents chkModoMonoAplicacion As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkLog As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkBeta As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents btnExplorar As ComponentFactory.Krypton.Toolkit.KryptonButton

End Class
End Namespace
