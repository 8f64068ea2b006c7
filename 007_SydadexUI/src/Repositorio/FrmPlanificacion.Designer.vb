Namespace Repositorio
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPlanificacion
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPlanificacion))
        Me.TabControl1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.TabProgramacion = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkActivo = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.GroupBox1 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.btnSeleccionarArchivo = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnPath = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtPath = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.RadioRed = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.RadioRepo = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.Label1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtNombre = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.TabFrecuencia = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.GroupBox2 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.Label2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.RadioMensual = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.txtHora = New System.Windows.Forms.MaskedTextBox()
        Me.PanelFrecuencias = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.TabsTipoFrecuencias = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.TabUnaVez = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.Panel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.cboFecha = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TabDiario = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.Panel2 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.cboFechaDiario = New System.Windows.Forms.DateTimePicker()
        Me.Label11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TabSemanal = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.Panel3 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.CheckedListSemanal = New System.Windows.Forms.CheckedListBox()
        Me.TabMensual = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.Panel5 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.CheckedListMensual = New System.Windows.Forms.CheckedListBox()
        Me.RadioSemanal = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.Label3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.RadioDiario = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.RadioSoloUnaVez = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.TabMail = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkEnviarMail = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.txtAsunto = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtDe = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtPara = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtContenido = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.chkAdjuntar = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.Label10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        CType(Me.TabProgramacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabProgramacion.SuspendLayout()
        CType(Me.GroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.Panel.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.TabFrecuencia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabFrecuencia.SuspendLayout()
        CType(Me.GroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.Panel.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PanelFrecuencias, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelFrecuencias.SuspendLayout()
        CType(Me.TabsTipoFrecuencias, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabsTipoFrecuencias.SuspendLayout()
        CType(Me.TabUnaVez, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabUnaVez.SuspendLayout()
        CType(Me.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.TabDiario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDiario.SuspendLayout()
        CType(Me.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabSemanal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabSemanal.SuspendLayout()
        CType(Me.Panel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.TabMensual, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabMensual.SuspendLayout()
        CType(Me.Panel5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.TabMail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabMail.SuspendLayout()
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
        Me.TabControl1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.TabProgramacion, Me.TabFrecuencia, Me.TabMail})
        Me.TabControl1.SelectedIndex = 0
        '
        'TabProgramacion
        '
        Me.TabProgramacion.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabProgramacion.Controls.Add(Me.chkActivo)
        Me.TabProgramacion.Controls.Add(Me.GroupBox1)
        Me.TabProgramacion.Controls.Add(Me.Label1)
        Me.TabProgramacion.Controls.Add(Me.txtNombre)
        Me.TabProgramacion.Flags = 65534
        Me.TabProgramacion.LastVisibleSet = True
        Me.TabProgramacion.MinimumSize = New System.Drawing.Size(50, 50)
        Me.TabProgramacion.Name = "TabProgramacion"
        resources.ApplyResources(Me.TabProgramacion, "TabProgramacion")
        Me.TabProgramacion.UniqueName = "C7AECCB5757F48358ABB41191F199D4E"
        '
        'chkActivo
        '
        resources.ApplyResources(Me.chkActivo, "chkActivo")
        Me.chkActivo.Name = "chkActivo"
        Me.chkActivo.Values.Text = resources.GetString("chkActivo.Values.Text")
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        '
        'GroupBox1.Panel
        '
        Me.GroupBox1.Panel.Controls.Add(Me.btnSeleccionarArchivo)
        Me.GroupBox1.Panel.Controls.Add(Me.btnPath)
        Me.GroupBox1.Panel.Controls.Add(Me.txtPath)
        Me.GroupBox1.Panel.Controls.Add(Me.RadioRed)
        Me.GroupBox1.Panel.Controls.Add(Me.RadioRepo)
        Me.GroupBox1.Values.Heading = resources.GetString("GroupBox1.Values.Heading")
        '
        'btnSeleccionarArchivo
        '
        resources.ApplyResources(Me.btnSeleccionarArchivo, "btnSeleccionarArchivo")
        Me.btnSeleccionarArchivo.Name = "btnSeleccionarArchivo"
        Me.btnSeleccionarArchivo.Values.Text = resources.GetString("btnSeleccionarArchivo.Values.Text")
        '
        'btnPath
        '
        resources.ApplyResources(Me.btnPath, "btnPath")
        Me.btnPath.Name = "btnPath"
        Me.btnPath.Values.Text = resources.GetString("btnPath.Values.Text")
        '
        'txtPath
        '
        resources.ApplyResources(Me.txtPath, "txtPath")
        Me.txtPath.Name = "txtPath"
        '
        'RadioRed
        '
        resources.ApplyResources(Me.RadioRed, "RadioRed")
        Me.RadioRed.Name = "RadioRed"
        Me.RadioRed.Values.Text = resources.GetString("RadioRed.Values.Text")
        '
        'RadioRepo
        '
        resources.ApplyResources(Me.RadioRepo, "RadioRepo")
        Me.RadioRepo.Name = "RadioRepo"
        Me.RadioRepo.Values.Text = resources.GetString("RadioRepo.Values.Text")
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.Label1.Values.Text = resources.GetString("Label1.Values.Text")
        '
        'txtNombre
        '
        resources.ApplyResources(Me.txtNombre, "txtNombre")
        Me.txtNombre.Name = "txtNombre"
        '
        'TabFrecuencia
        '
        Me.TabFrecuencia.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabFrecuencia.Controls.Add(Me.GroupBox2)
        Me.TabFrecuencia.Flags = 65534
        Me.TabFrecuencia.LastVisibleSet = True
        Me.TabFrecuencia.MinimumSize = New System.Drawing.Size(50, 50)
        Me.TabFrecuencia.Name = "TabFrecuencia"
        resources.ApplyResources(Me.TabFrecuencia, "TabFrecuencia")
        Me.TabFrecuencia.UniqueName = "C0833341484442C3F5ACEBA95D61B6CC"
        '
        'GroupBox2
        '
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        '
        'GroupBox2.Panel
        '
        Me.GroupBox2.Panel.Controls.Add(Me.Label2)
        Me.GroupBox2.Panel.Controls.Add(Me.RadioMensual)
        Me.GroupBox2.Panel.Controls.Add(Me.txtHora)
        Me.GroupBox2.Panel.Controls.Add(Me.PanelFrecuencias)
        Me.GroupBox2.Panel.Controls.Add(Me.RadioSemanal)
        Me.GroupBox2.Panel.Controls.Add(Me.Label3)
        Me.GroupBox2.Panel.Controls.Add(Me.RadioDiario)
        Me.GroupBox2.Panel.Controls.Add(Me.RadioSoloUnaVez)
        Me.GroupBox2.Values.Heading = resources.GetString("GroupBox2.Values.Heading")
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.Label2.Values.Text = resources.GetString("Label2.Values.Text")
        '
        'RadioMensual
        '
        resources.ApplyResources(Me.RadioMensual, "RadioMensual")
        Me.RadioMensual.Name = "RadioMensual"
        Me.RadioMensual.Values.Text = resources.GetString("RadioMensual.Values.Text")
        '
        'txtHora
        '
        resources.ApplyResources(Me.txtHora, "txtHora")
        Me.txtHora.Name = "txtHora"
        Me.txtHora.ValidatingType = GetType(Date)
        '
        'PanelFrecuencias
        '
        resources.ApplyResources(Me.PanelFrecuencias, "PanelFrecuencias")
        Me.PanelFrecuencias.Controls.Add(Me.TabsTipoFrecuencias)
        Me.PanelFrecuencias.Name = "PanelFrecuencias"
        '
        'TabsTipoFrecuencias
        '
        Me.TabsTipoFrecuencias.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.TabsTipoFrecuencias.Button.ContextButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        resources.ApplyResources(Me.TabsTipoFrecuencias, "TabsTipoFrecuencias")
        Me.TabsTipoFrecuencias.Name = "TabsTipoFrecuencias"
        Me.TabsTipoFrecuencias.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.TabUnaVez, Me.TabDiario, Me.TabSemanal, Me.TabMensual})
        Me.TabsTipoFrecuencias.SelectedIndex = 0
        '
        'TabUnaVez
        '
        Me.TabUnaVez.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabUnaVez.Controls.Add(Me.Panel1)
        Me.TabUnaVez.Flags = 65534
        Me.TabUnaVez.LastVisibleSet = True
        Me.TabUnaVez.MinimumSize = New System.Drawing.Size(50, 50)
        Me.TabUnaVez.Name = "TabUnaVez"
        resources.ApplyResources(Me.TabUnaVez, "TabUnaVez")
        Me.TabUnaVez.UniqueName = "1906761758624384CA9C1C5EF4A2F0D7"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cboFecha)
        Me.Panel1.Controls.Add(Me.Label4)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'cboFecha
        '
        resources.ApplyResources(Me.cboFecha, "cboFecha")
        Me.cboFecha.Name = "cboFecha"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.Label4.Values.Text = resources.GetString("Label4.Values.Text")
        '
        'TabDiario
        '
        Me.TabDiario.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabDiario.Controls.Add(Me.Panel2)
        Me.TabDiario.Flags = 65534
        Me.TabDiario.LastVisibleSet = True
        Me.TabDiario.MinimumSize = New System.Drawing.Size(50, 50)
        Me.TabDiario.Name = "TabDiario"
        resources.ApplyResources(Me.TabDiario, "TabDiario")
        Me.TabDiario.UniqueName = "7D6BAA4EFD054BB1ABA6349E963EC0CE"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cboFechaDiario)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.NumericUpDown1)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label5)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'cboFechaDiario
        '
        resources.ApplyResources(Me.cboFechaDiario, "cboFechaDiario")
        Me.cboFechaDiario.Name = "cboFechaDiario"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        Me.Label11.Values.Text = resources.GetString("Label11.Values.Text")
        '
        'NumericUpDown1
        '
        resources.ApplyResources(Me.NumericUpDown1, "NumericUpDown1")
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Value = New Decimal(New Integer() {1, 0, 0, 0})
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
        'TabSemanal
        '
        Me.TabSemanal.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabSemanal.Controls.Add(Me.Panel3)
        Me.TabSemanal.Flags = 65534
        Me.TabSemanal.LastVisibleSet = True
        Me.TabSemanal.MinimumSize = New System.Drawing.Size(50, 50)
        Me.TabSemanal.Name = "TabSemanal"
        resources.ApplyResources(Me.TabSemanal, "TabSemanal")
        Me.TabSemanal.UniqueName = "ECEDE007E2DE4B37FDA74B0BF8DB3C58"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.CheckedListSemanal)
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Name = "Panel3"
        '
        'CheckedListSemanal
        '
        resources.ApplyResources(Me.CheckedListSemanal, "CheckedListSemanal")
        Me.CheckedListSemanal.FormattingEnabled = True
        Me.CheckedListSemanal.Name = "CheckedListSemanal"
        '
        'TabMensual
        '
        Me.TabMensual.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabMensual.Controls.Add(Me.Panel5)
        Me.TabMensual.Flags = 65534
        Me.TabMensual.LastVisibleSet = True
        Me.TabMensual.MinimumSize = New System.Drawing.Size(50, 50)
        Me.TabMensual.Name = "TabMensual"
        resources.ApplyResources(Me.TabMensual, "TabMensual")
        Me.TabMensual.UniqueName = "AC0EC3BBBA8D4E952082A91F9E0C156D"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.CheckedListMensual)
        resources.ApplyResources(Me.Panel5, "Panel5")
        Me.Panel5.Name = "Panel5"
        '
        'CheckedListMensual
        '
        resources.ApplyResources(Me.CheckedListMensual, "CheckedListMensual")
        Me.CheckedListMensual.FormattingEnabled = True
        Me.CheckedListMensual.Name = "CheckedListMensual"
        '
        'RadioSemanal
        '
        resources.ApplyResources(Me.RadioSemanal, "RadioSemanal")
        Me.RadioSemanal.Name = "RadioSemanal"
        Me.RadioSemanal.Values.Text = resources.GetString("RadioSemanal.Values.Text")
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.Label3.Values.Text = resources.GetString("Label3.Values.Text")
        '
        'RadioDiario
        '
        resources.ApplyResources(Me.RadioDiario, "RadioDiario")
        Me.RadioDiario.Name = "RadioDiario"
        Me.RadioDiario.Values.Text = resources.GetString("RadioDiario.Values.Text")
        '
        'RadioSoloUnaVez
        '
        resources.ApplyResources(Me.RadioSoloUnaVez, "RadioSoloUnaVez")
        Me.RadioSoloUnaVez.Name = "RadioSoloUnaVez"
        Me.RadioSoloUnaVez.Values.Text = resources.GetString("RadioSoloUnaVez.Values.Text")
        '
        'TabMail
        '
        Me.TabMail.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabMail.Controls.Add(Me.chkEnviarMail)
        Me.TabMail.Controls.Add(Me.txtAsunto)
        Me.TabMail.Controls.Add(Me.txtDe)
        Me.TabMail.Controls.Add(Me.txtPara)
        Me.TabMail.Controls.Add(Me.txtContenido)
        Me.TabMail.Controls.Add(Me.chkAdjuntar)
        Me.TabMail.Controls.Add(Me.Label10)
        Me.TabMail.Controls.Add(Me.Label9)
        Me.TabMail.Controls.Add(Me.Label8)
        Me.TabMail.Controls.Add(Me.Label7)
        Me.TabMail.Flags = 65534
        Me.TabMail.LastVisibleSet = True
        Me.TabMail.MinimumSize = New System.Drawing.Size(50, 50)
        Me.TabMail.Name = "TabMail"
        resources.ApplyResources(Me.TabMail, "TabMail")
        Me.TabMail.UniqueName = "D410C5497434424DFBBD3ECFC1C02303"
        '
        'chkEnviarMail
        '
        Me.chkEnviarMail.Checked = True
        Me.chkEnviarMail.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.chkEnviarMail, "chkEnviarMail")
        Me.chkEnviarMail.Name = "chkEnviarMail"
        Me.chkEnviarMail.Values.Text = resources.GetString("chkEnviarMail.Values.Text")
        '
        'txtAsunto
        '
        resources.ApplyResources(Me.txtAsunto, "txtAsunto")
        Me.txtAsunto.Name = "txtAsunto"
        '
        'txtDe
        '
        resources.ApplyResources(Me.txtDe, "txtDe")
        Me.txtDe.Name = "txtDe"
        '
        'txtPara
        '
        resources.ApplyResources(Me.txtPara, "txtPara")
        Me.txtPara.Name = "txtPara"
        '
        'txtContenido
        '
        resources.ApplyResources(Me.txtContenido, "txtContenido")
        Me.txtContenido.Name = "txtContenido"
        '
        'chkAdjuntar
        '
        resources.ApplyResources(Me.chkAdjuntar, "chkAdjuntar")
        Me.chkAdjuntar.Name = "chkAdjuntar"
        Me.chkAdjuntar.Values.Text = resources.GetString("chkAdjuntar.Values.Text")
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
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        Me.Label7.Values.Text = resources.GetString("Label7.Values.Text")
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'frmPlanificacion
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "frmPlanificacion"
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        CType(Me.TabProgramacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabProgramacion.ResumeLayout(False)
        Me.TabProgramacion.PerformLayout()
        Me.GroupBox1.Panel.ResumeLayout(False)
        Me.GroupBox1.Panel.PerformLayout()
        CType(Me.GroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.TabFrecuencia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabFrecuencia.ResumeLayout(False)
        Me.GroupBox2.Panel.ResumeLayout(False)
        Me.GroupBox2.Panel.PerformLayout()
        CType(Me.GroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.PanelFrecuencias, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelFrecuencias.ResumeLayout(False)
        CType(Me.TabsTipoFrecuencias, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabsTipoFrecuencias.ResumeLayout(False)
        CType(Me.TabUnaVez, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabUnaVez.ResumeLayout(False)
        CType(Me.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.TabDiario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDiario.ResumeLayout(False)
        CType(Me.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabSemanal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabSemanal.ResumeLayout(False)
        CType(Me.Panel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        CType(Me.TabMensual, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabMensual.ResumeLayout(False)
        CType(Me.Panel5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        CType(Me.TabMail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabMail.ResumeLayout(False)
        Me.TabMail.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents TabProgramacion As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents TabFrecuencia As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents GroupBox1 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents btnPath As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtPath As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents RadioRed As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents RadioRepo As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents Label1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtNombre As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btnSeleccionarArchivo As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtHora As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TabsTipoFrecuencias As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents TabUnaVez As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents TabDiario As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents TabSemanal As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents TabMensual As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents TabMail As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents Panel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents cboFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Panel2 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Panel3 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents Panel5 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents txtContenido As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents chkAdjuntar As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents Label10 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtAsunto As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtDe As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtPara As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents PanelFrecuencias As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents CheckedListSemanal As System.Windows.Forms.CheckedListBox
    Friend WithEvents CheckedListMensual As System.Windows.Forms.CheckedListBox
    Friend WithEvents GroupBox2 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents RadioMensual As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents RadioSemanal As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents RadioDiario As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents RadioSoloUnaVez As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents Label2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cboFechaDiario As DateTimePicker
    Friend WithEvents Label11 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkEnviarMail As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkActivo As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
End Class
End Namespace
