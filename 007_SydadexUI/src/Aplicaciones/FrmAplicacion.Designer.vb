Namespace Aplicaciones
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAplicacion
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAplicacion))
        Me.TabControl1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.TabGeneral = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.TabCubos = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.panelCubos = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.KryptonListBox1 = New ComponentFactory.Krypton.Toolkit.KryptonListBox()
        Me.KryptonWrapLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.tabComplementos = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.TabAvanzado = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkSeleccionarOrigen = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkMostrarDatainput = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.udRegistros = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.udConcurrentes = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.udTimeout = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.cboPaletaColores = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cboTipoCabecera = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.Label14 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label13 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TabPlantillas = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonWrapLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.txtPlantillaVelocimetro = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnPlantillaVelocimetro = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.txtPlantillaGraficos = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnPlantillaGrafico = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.txtPlantillaTablas = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnPlantillaTabla = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.Label7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TabPermiso = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.pUsuarioInactivo = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.icoWarning = New System.Windows.Forms.PictureBox()
        Me.KryptonWrapLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.btnPermisosInformes = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonWrapLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.txtPropietario = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnPropietario = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.Label11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.PanelPermisos = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        CType(Me.TabGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabCubos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabCubos.SuspendLayout()
        CType(Me.panelCubos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panelCubos.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelCubos.Panel.SuspendLayout()
        Me.panelCubos.SuspendLayout()
        CType(Me.tabComplementos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabAvanzado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAvanzado.SuspendLayout()
        CType(Me.cboPaletaColores, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTipoCabecera, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabPlantillas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPlantillas.SuspendLayout()
        CType(Me.TabPermiso, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPermiso.SuspendLayout()
        CType(Me.pUsuarioInactivo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pUsuarioInactivo.SuspendLayout()
        CType(Me.icoWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelPermisos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Bar.BarOrientation = ComponentFactory.Krypton.Toolkit.VisualOrientation.Left
        Me.TabControl1.Bar.ItemOrientation = ComponentFactory.Krypton.Toolkit.ButtonOrientation.FixedTop
        Me.TabControl1.Bar.TabStyle = ComponentFactory.Krypton.Toolkit.TabStyle.StandardProfile
        Me.TabControl1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.TabControl1.Button.ContextButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.TabGeneral, Me.TabCubos, Me.tabComplementos, Me.TabAvanzado, Me.TabPlantillas, Me.TabPermiso})
        Me.TabControl1.SelectedIndex = 5
        '
        'TabGeneral
        '
        Me.TabGeneral.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabGeneral.Flags = 65534
        Me.TabGeneral.LastVisibleSet = True
        resources.ApplyResources(Me.TabGeneral, "TabGeneral")
        Me.TabGeneral.Name = "TabGeneral"
        Me.TabGeneral.UniqueName = "85F9CEABBF3649191D8EE1103E9E8B45"
        '
        'TabCubos
        '
        Me.TabCubos.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabCubos.Controls.Add(Me.panelCubos)
        Me.TabCubos.Controls.Add(Me.KryptonWrapLabel3)
        Me.TabCubos.Flags = 65534
        Me.TabCubos.LastVisibleSet = True
        resources.ApplyResources(Me.TabCubos, "TabCubos")
        Me.TabCubos.Name = "TabCubos"
        Me.TabCubos.UniqueName = "2B59F92520974DF7F49437E9E3869E78"
        '
        'panelCubos
        '
        resources.ApplyResources(Me.panelCubos, "panelCubos")
        Me.panelCubos.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.DockInactive
        Me.panelCubos.HeaderVisibleSecondary = False
        Me.panelCubos.Name = "panelCubos"
        '
        'panelCubos.Panel
        '
        Me.panelCubos.Panel.Controls.Add(Me.KryptonListBox1)
        Me.panelCubos.ValuesPrimary.Heading = resources.GetString("panelCubos.ValuesPrimary.Heading")
        Me.panelCubos.ValuesPrimary.Image = CType(resources.GetObject("panelCubos.ValuesPrimary.Image"), System.Drawing.Image)
        '
        'KryptonListBox1
        '
        resources.ApplyResources(Me.KryptonListBox1, "KryptonListBox1")
        Me.KryptonListBox1.Name = "KryptonListBox1"
        '
        'KryptonWrapLabel3
        '
        resources.ApplyResources(Me.KryptonWrapLabel3, "KryptonWrapLabel3")
        Me.KryptonWrapLabel3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.KryptonWrapLabel3.Name = "KryptonWrapLabel3"
        '
        'tabComplementos
        '
        Me.tabComplementos.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.tabComplementos.Flags = 65534
        Me.tabComplementos.LastVisibleSet = True
        resources.ApplyResources(Me.tabComplementos, "tabComplementos")
        Me.tabComplementos.Name = "tabComplementos"
        Me.tabComplementos.UniqueName = "AD868430D6724B7C4E8522EB2244DB3D"
        '
        'TabAvanzado
        '
        Me.TabAvanzado.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabAvanzado.Controls.Add(Me.chkSeleccionarOrigen)
        Me.TabAvanzado.Controls.Add(Me.chkMostrarDatainput)
        Me.TabAvanzado.Controls.Add(Me.udRegistros)
        Me.TabAvanzado.Controls.Add(Me.udConcurrentes)
        Me.TabAvanzado.Controls.Add(Me.udTimeout)
        Me.TabAvanzado.Controls.Add(Me.cboPaletaColores)
        Me.TabAvanzado.Controls.Add(Me.cboTipoCabecera)
        Me.TabAvanzado.Controls.Add(Me.Label14)
        Me.TabAvanzado.Controls.Add(Me.Label13)
        Me.TabAvanzado.Controls.Add(Me.Label10)
        Me.TabAvanzado.Controls.Add(Me.Label9)
        Me.TabAvanzado.Controls.Add(Me.Label8)
        Me.TabAvanzado.Flags = 65534
        Me.TabAvanzado.LastVisibleSet = True
        resources.ApplyResources(Me.TabAvanzado, "TabAvanzado")
        Me.TabAvanzado.Name = "TabAvanzado"
        Me.TabAvanzado.UniqueName = "B000590276E1492F2B83D661F1E0EA98"
        '
        'chkSeleccionarOrigen
        '
        resources.ApplyResources(Me.chkSeleccionarOrigen, "chkSeleccionarOrigen")
        Me.chkSeleccionarOrigen.Name = "chkSeleccionarOrigen"
        Me.chkSeleccionarOrigen.Values.Text = resources.GetString("chkSeleccionarOrigen.Values.Text")
        '
        'chkMostrarDatainput
        '
        resources.ApplyResources(Me.chkMostrarDatainput, "chkMostrarDatainput")
        Me.chkMostrarDatainput.Name = "chkMostrarDatainput"
        Me.chkMostrarDatainput.Values.Text = resources.GetString("chkMostrarDatainput.Values.Text")
        '
        'udRegistros
        '
        Me.udRegistros.Increment = New Decimal(New Integer() {10000, 0, 0, 0})
        resources.ApplyResources(Me.udRegistros, "udRegistros")
        Me.udRegistros.Maximum = New Decimal(New Integer() {3000000, 0, 0, 0})
        Me.udRegistros.Name = "udRegistros"
        '
        'udConcurrentes
        '
        resources.ApplyResources(Me.udConcurrentes, "udConcurrentes")
        Me.udConcurrentes.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.udConcurrentes.Name = "udConcurrentes"
        '
        'udTimeout
        '
        resources.ApplyResources(Me.udTimeout, "udTimeout")
        Me.udTimeout.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.udTimeout.Name = "udTimeout"
        '
        'cboPaletaColores
        '
        Me.cboPaletaColores.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPaletaColores.DropDownWidth = 206
        Me.cboPaletaColores.FormattingEnabled = True
        resources.ApplyResources(Me.cboPaletaColores, "cboPaletaColores")
        Me.cboPaletaColores.Name = "cboPaletaColores"
        '
        'cboTipoCabecera
        '
        Me.cboTipoCabecera.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipoCabecera.DropDownWidth = 206
        Me.cboTipoCabecera.FormattingEnabled = True
        resources.ApplyResources(Me.cboTipoCabecera, "cboTipoCabecera")
        Me.cboTipoCabecera.Name = "cboTipoCabecera"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        Me.Label14.Values.Text = resources.GetString("Label14.Values.Text")
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        Me.Label13.Values.Text = resources.GetString("Label13.Values.Text")
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        Me.Label10.Values.Text = resources.GetString("Label10.Values.Text")
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        Me.Label9.Values.Text = resources.GetString("Label9.Values.Text")
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        Me.Label8.Values.Text = resources.GetString("Label8.Values.Text")
        '
        'TabPlantillas
        '
        Me.TabPlantillas.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabPlantillas.Controls.Add(Me.KryptonWrapLabel1)
        Me.TabPlantillas.Controls.Add(Me.txtPlantillaVelocimetro)
        Me.TabPlantillas.Controls.Add(Me.txtPlantillaGraficos)
        Me.TabPlantillas.Controls.Add(Me.txtPlantillaTablas)
        Me.TabPlantillas.Controls.Add(Me.Label7)
        Me.TabPlantillas.Controls.Add(Me.Label6)
        Me.TabPlantillas.Controls.Add(Me.Label5)
        Me.TabPlantillas.Flags = 65534
        Me.TabPlantillas.LastVisibleSet = True
        resources.ApplyResources(Me.TabPlantillas, "TabPlantillas")
        Me.TabPlantillas.Name = "TabPlantillas"
        Me.TabPlantillas.UniqueName = "194DB8F803B641556CA43E9EAAFBFCDF"
        '
        'KryptonWrapLabel1
        '
        resources.ApplyResources(Me.KryptonWrapLabel1, "KryptonWrapLabel1")
        Me.KryptonWrapLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.KryptonWrapLabel1.Name = "KryptonWrapLabel1"
        '
        'txtPlantillaVelocimetro
        '
        resources.ApplyResources(Me.txtPlantillaVelocimetro, "txtPlantillaVelocimetro")
        Me.txtPlantillaVelocimetro.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnPlantillaVelocimetro})
        Me.txtPlantillaVelocimetro.Name = "txtPlantillaVelocimetro"
        Me.txtPlantillaVelocimetro.ReadOnly = True
        '
        'btnPlantillaVelocimetro
        '
        Me.btnPlantillaVelocimetro.Image = My.Resources.Resources.btnEdit
        Me.btnPlantillaVelocimetro.UniqueName = "65493F6B3CE34115F4A2201BEECDBCEC"
        '
        'txtPlantillaGraficos
        '
        resources.ApplyResources(Me.txtPlantillaGraficos, "txtPlantillaGraficos")
        Me.txtPlantillaGraficos.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnPlantillaGrafico})
        Me.txtPlantillaGraficos.Name = "txtPlantillaGraficos"
        Me.txtPlantillaGraficos.ReadOnly = True
        '
        'btnPlantillaGrafico
        '
        Me.btnPlantillaGrafico.Image = My.Resources.Resources.btnEdit
        Me.btnPlantillaGrafico.UniqueName = "793036CEB1404B0C5199EBD520E8E767"
        '
        'txtPlantillaTablas
        '
        resources.ApplyResources(Me.txtPlantillaTablas, "txtPlantillaTablas")
        Me.txtPlantillaTablas.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnPlantillaTabla})
        Me.txtPlantillaTablas.Name = "txtPlantillaTablas"
        Me.txtPlantillaTablas.ReadOnly = True
        '
        'btnPlantillaTabla
        '
        Me.btnPlantillaTabla.Image = My.Resources.Resources.btnEdit
        Me.btnPlantillaTabla.UniqueName = "3FD675846D9C4A4CA0B3B82F799F2F53"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        Me.Label7.Values.Text = resources.GetString("Label7.Values.Text")
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        Me.Label6.Values.Text = resources.GetString("Label6.Values.Text")
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        Me.Label5.Values.Text = resources.GetString("Label5.Values.Text")
        '
        'TabPermiso
        '
        Me.TabPermiso.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabPermiso.Controls.Add(Me.pUsuarioInactivo)
        Me.TabPermiso.Controls.Add(Me.btnPermisosInformes)
        Me.TabPermiso.Controls.Add(Me.KryptonWrapLabel2)
        Me.TabPermiso.Controls.Add(Me.txtPropietario)
        Me.TabPermiso.Controls.Add(Me.Label11)
        Me.TabPermiso.Controls.Add(Me.PanelPermisos)
        Me.TabPermiso.Flags = 65534
        Me.TabPermiso.LastVisibleSet = True
        resources.ApplyResources(Me.TabPermiso, "TabPermiso")
        Me.TabPermiso.Name = "TabPermiso"
        Me.TabPermiso.UniqueName = "647A0081864843F712A553471EDA363D"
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
        'btnPermisosInformes
        '
        resources.ApplyResources(Me.btnPermisosInformes, "btnPermisosInformes")
        Me.btnPermisosInformes.Name = "btnPermisosInformes"
        Me.btnPermisosInformes.Values.Text = resources.GetString("btnPermisosInformes.Values.Text")
        '
        'KryptonWrapLabel2
        '
        resources.ApplyResources(Me.KryptonWrapLabel2, "KryptonWrapLabel2")
        Me.KryptonWrapLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.KryptonWrapLabel2.Name = "KryptonWrapLabel2"
        '
        'txtPropietario
        '
        resources.ApplyResources(Me.txtPropietario, "txtPropietario")
        Me.txtPropietario.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnPropietario})
        Me.txtPropietario.Name = "txtPropietario"
        Me.txtPropietario.ReadOnly = True
        '
        'btnPropietario
        '
        Me.btnPropietario.Image = My.Resources.Resources.btnEdit
        Me.btnPropietario.UniqueName = "574E9D5FC1CB42EAADB34490F3627D05"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        Me.Label11.Values.Text = resources.GetString("Label11.Values.Text")
        '
        'PanelPermisos
        '
        resources.ApplyResources(Me.PanelPermisos, "PanelPermisos")
        Me.PanelPermisos.Name = "PanelPermisos"
        '
        'FrmAplicacion
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabControl1)
        Me.MinimumSize = New System.Drawing.Size(263, 293)
        Me.Name = "FrmAplicacion"
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        CType(Me.TabGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabCubos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCubos.ResumeLayout(False)
        Me.TabCubos.PerformLayout()
        CType(Me.panelCubos.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelCubos.Panel.ResumeLayout(False)
        CType(Me.panelCubos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelCubos.ResumeLayout(False)
        CType(Me.tabComplementos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabAvanzado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAvanzado.ResumeLayout(False)
        Me.TabAvanzado.PerformLayout()
        CType(Me.cboPaletaColores, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTipoCabecera, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabPlantillas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPlantillas.ResumeLayout(False)
        Me.TabPlantillas.PerformLayout()
        CType(Me.TabPermiso, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPermiso.ResumeLayout(False)
        Me.TabPermiso.PerformLayout()
        CType(Me.pUsuarioInactivo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pUsuarioInactivo.ResumeLayout(False)
        CType(Me.icoWarning, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelPermisos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents TabGeneral As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents TabPlantillas As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents TabPermiso As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents txtPlantillaVelocimetro As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtPlantillaGraficos As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtPlantillaTablas As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PanelPermisos As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents TabAvanzado As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents Label10 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtPropietario As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label11 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cboPaletaColores As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cboTipoCabecera As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents Label14 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label13 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonWrapLabel1 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents KryptonWrapLabel2 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents udRegistros As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents udConcurrentes As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents udTimeout As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents TabCubos As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonWrapLabel3 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents KryptonListBox1 As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Friend WithEvents chkMostrarDatainput As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkSeleccionarOrigen As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents tabComplementos As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents btnPropietario As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents btnPlantillaVelocimetro As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents btnPlantillaGrafico As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents btnPlantillaTabla As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Private WithEvents panelCubos As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents btnPermisosInformes As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents pUsuarioInactivo As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents icoWarning As PictureBox
    Private WithEvents KryptonWrapLabel8 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
End Class
End Namespace
