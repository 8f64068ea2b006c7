Namespace Catalogos
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCubo
    Inherits System.Windows.Forms.UserControl

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCubo))
        Me.KryptonSplitContainer1 = New ComponentFactory.Krypton.Toolkit.KryptonSplitContainer()
        Me.KryptonHeaderGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.KryptonHeaderGroup2 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.btnVerSql = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lnkUltimoLog = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.tabAvanzados = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.txtNombre = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtCatalogoOrigen = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnCatalogoOrigen = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.KryptonWrapLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.KryptonPage2 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.udRegistros = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.udTimeout = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.Label10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonGroupBox1 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.icoWarning = New System.Windows.Forms.PictureBox()
        Me.RadioSolucion = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.RadioIsolated = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.RadioNoGuardar = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.txtInfo = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.KryptonWrapLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.TabPermisos = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonWrapLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.txtPropietario = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnPropietario = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.Label5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.PanelPermisos = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.chkElementoSeguro = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        CType(Me.KryptonSplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonSplitContainer1.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonSplitContainer1.Panel1.SuspendLayout()
        CType(Me.KryptonSplitContainer1.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonSplitContainer1.Panel2.SuspendLayout()
        Me.KryptonSplitContainer1.SuspendLayout()
        CType(Me.KryptonHeaderGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonHeaderGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonHeaderGroup1.SuspendLayout()
        CType(Me.KryptonHeaderGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonHeaderGroup2.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonHeaderGroup2.SuspendLayout()
        CType(Me.tabAvanzados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAvanzados.SuspendLayout()
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage1.SuspendLayout()
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage2.SuspendLayout()
        CType(Me.KryptonGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroupBox1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroupBox1.Panel.SuspendLayout()
        Me.KryptonGroupBox1.SuspendLayout()
        CType(Me.icoWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabPermisos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPermisos.SuspendLayout()
        CType(Me.PanelPermisos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonSplitContainer1
        '
        resources.ApplyResources(Me.KryptonSplitContainer1, "KryptonSplitContainer1")
        Me.KryptonSplitContainer1.Cursor = System.Windows.Forms.Cursors.Default
        Me.KryptonSplitContainer1.Name = "KryptonSplitContainer1"
        Me.KryptonSplitContainer1.Panel1.Controls.Add(Me.KryptonHeaderGroup1)
        '
        'KryptonSplitContainer1.Panel2
        '
        Me.KryptonSplitContainer1.Panel2.Controls.Add(Me.KryptonHeaderGroup2)
        Me.KryptonSplitContainer1.StateCommon.Back.Color1 = System.Drawing.Color.Transparent
        '
        'KryptonHeaderGroup1
        '
        resources.ApplyResources(Me.KryptonHeaderGroup1, "KryptonHeaderGroup1")
        Me.KryptonHeaderGroup1.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonHeaderGroup1.HeaderVisibleSecondary = False
        Me.KryptonHeaderGroup1.Name = "KryptonHeaderGroup1"
        Me.KryptonHeaderGroup1.ValuesPrimary.Heading = resources.GetString("KryptonHeaderGroup1.ValuesPrimary.Heading")
        Me.KryptonHeaderGroup1.ValuesPrimary.Image = CType(resources.GetObject("KryptonHeaderGroup1.ValuesPrimary.Image"), System.Drawing.Image)
        '
        'KryptonHeaderGroup2
        '
        Me.KryptonHeaderGroup2.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.btnVerSql})
        resources.ApplyResources(Me.KryptonHeaderGroup2, "KryptonHeaderGroup2")
        Me.KryptonHeaderGroup2.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonHeaderGroup2.HeaderVisibleSecondary = False
        Me.KryptonHeaderGroup2.Name = "KryptonHeaderGroup2"
        Me.KryptonHeaderGroup2.ValuesPrimary.Heading = resources.GetString("KryptonHeaderGroup2.ValuesPrimary.Heading")
        Me.KryptonHeaderGroup2.ValuesPrimary.Image = CType(resources.GetObject("KryptonHeaderGroup2.ValuesPrimary.Image"), System.Drawing.Image)
        '
        'btnVerSql
        '
        resources.ApplyResources(Me.btnVerSql, "btnVerSql")
        Me.btnVerSql.UniqueName = "7F97027A52D0434B95B2ED3F53E22909"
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
        'lnkUltimoLog
        '
        resources.ApplyResources(Me.lnkUltimoLog, "lnkUltimoLog")
        Me.lnkUltimoLog.Name = "lnkUltimoLog"
        Me.lnkUltimoLog.Values.Text = resources.GetString("lnkUltimoLog.Values.Text")
        '
        'tabAvanzados
        '
        Me.tabAvanzados.Bar.BarOrientation = ComponentFactory.Krypton.Toolkit.VisualOrientation.Left
        Me.tabAvanzados.Bar.ItemOrientation = ComponentFactory.Krypton.Toolkit.ButtonOrientation.FixedTop
        Me.tabAvanzados.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.tabAvanzados.Button.ContextButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        resources.ApplyResources(Me.tabAvanzados, "tabAvanzados")
        Me.tabAvanzados.Name = "tabAvanzados"
        Me.tabAvanzados.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage1, Me.KryptonPage2, Me.TabPermisos})
        Me.tabAvanzados.SelectedIndex = 0
        '
        'KryptonPage1
        '
        Me.KryptonPage1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage1.Controls.Add(Me.txtNombre)
        Me.KryptonPage1.Controls.Add(Me.txtCatalogoOrigen)
        Me.KryptonPage1.Controls.Add(Me.KryptonWrapLabel2)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPage1.Controls.Add(Me.KryptonSplitContainer1)
        Me.KryptonPage1.Controls.Add(Me.lnkUltimoLog)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel2)
        Me.KryptonPage1.Flags = 65534
        Me.KryptonPage1.LastVisibleSet = True
        resources.ApplyResources(Me.KryptonPage1, "KryptonPage1")
        Me.KryptonPage1.Name = "KryptonPage1"
        Me.KryptonPage1.UniqueName = "7794CACC9D424DD4C7AF3B32E4FE18C3"
        '
        'txtNombre
        '
        resources.ApplyResources(Me.txtNombre, "txtNombre")
        Me.txtNombre.Name = "txtNombre"
        '
        'txtCatalogoOrigen
        '
        Me.txtCatalogoOrigen.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnCatalogoOrigen})
        resources.ApplyResources(Me.txtCatalogoOrigen, "txtCatalogoOrigen")
        Me.txtCatalogoOrigen.Name = "txtCatalogoOrigen"
        Me.txtCatalogoOrigen.ReadOnly = True
        '
        'btnCatalogoOrigen
        '
        Me.btnCatalogoOrigen.Image = Global.Sydadex.UI.My.Resources.Resources.btnEdit
        Me.btnCatalogoOrigen.UniqueName = "90713151850A418497A68439536E5F15"
        '
        'KryptonWrapLabel2
        '
        resources.ApplyResources(Me.KryptonWrapLabel2, "KryptonWrapLabel2")
        Me.KryptonWrapLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.KryptonWrapLabel2.Name = "KryptonWrapLabel2"
        '
        'KryptonPage2
        '
        Me.KryptonPage2.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage2.Controls.Add(Me.udRegistros)
        Me.KryptonPage2.Controls.Add(Me.udTimeout)
        Me.KryptonPage2.Controls.Add(Me.Label10)
        Me.KryptonPage2.Controls.Add(Me.Label8)
        Me.KryptonPage2.Controls.Add(Me.KryptonGroupBox1)
        Me.KryptonPage2.Flags = 65534
        Me.KryptonPage2.LastVisibleSet = True
        resources.ApplyResources(Me.KryptonPage2, "KryptonPage2")
        Me.KryptonPage2.Name = "KryptonPage2"
        Me.KryptonPage2.UniqueName = "4406A0FAA7984D3301B8509A15F0F80A"
        '
        'udRegistros
        '
        Me.udRegistros.Increment = New Decimal(New Integer() {10000, 0, 0, 0})
        resources.ApplyResources(Me.udRegistros, "udRegistros")
        Me.udRegistros.Maximum = New Decimal(New Integer() {3000000, 0, 0, 0})
        Me.udRegistros.Name = "udRegistros"
        '
        'udTimeout
        '
        resources.ApplyResources(Me.udTimeout, "udTimeout")
        Me.udTimeout.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.udTimeout.Name = "udTimeout"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        Me.Label10.Values.Text = resources.GetString("Label10.Values.Text")
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        Me.Label8.Values.Text = resources.GetString("Label8.Values.Text")
        '
        'KryptonGroupBox1
        '
        resources.ApplyResources(Me.KryptonGroupBox1, "KryptonGroupBox1")
        Me.KryptonGroupBox1.Name = "KryptonGroupBox1"
        '
        'KryptonGroupBox1.Panel
        '
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.icoWarning)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.RadioSolucion)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.RadioIsolated)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.RadioNoGuardar)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.txtInfo)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.KryptonWrapLabel3)
        Me.KryptonGroupBox1.Values.Heading = resources.GetString("KryptonGroupBox1.Values.Heading")
        '
        'icoWarning
        '
        Me.icoWarning.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.icoWarning, "icoWarning")
        Me.icoWarning.Name = "icoWarning"
        Me.icoWarning.TabStop = False
        '
        'RadioSolucion
        '
        resources.ApplyResources(Me.RadioSolucion, "RadioSolucion")
        Me.RadioSolucion.Name = "RadioSolucion"
        Me.RadioSolucion.Values.Text = resources.GetString("RadioSolucion.Values.Text")
        '
        'RadioIsolated
        '
        resources.ApplyResources(Me.RadioIsolated, "RadioIsolated")
        Me.RadioIsolated.Name = "RadioIsolated"
        Me.RadioIsolated.Values.Text = resources.GetString("RadioIsolated.Values.Text")
        '
        'RadioNoGuardar
        '
        resources.ApplyResources(Me.RadioNoGuardar, "RadioNoGuardar")
        Me.RadioNoGuardar.Name = "RadioNoGuardar"
        Me.RadioNoGuardar.Values.Text = resources.GetString("RadioNoGuardar.Values.Text")
        '
        'txtInfo
        '
        resources.ApplyResources(Me.txtInfo, "txtInfo")
        Me.txtInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.txtInfo.Name = "txtInfo"
        '
        'KryptonWrapLabel3
        '
        resources.ApplyResources(Me.KryptonWrapLabel3, "KryptonWrapLabel3")
        Me.KryptonWrapLabel3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.KryptonWrapLabel3.Name = "KryptonWrapLabel3"
        '
        'TabPermisos
        '
        Me.TabPermisos.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabPermisos.Controls.Add(Me.KryptonWrapLabel1)
        Me.TabPermisos.Controls.Add(Me.txtPropietario)
        Me.TabPermisos.Controls.Add(Me.Label5)
        Me.TabPermisos.Controls.Add(Me.PanelPermisos)
        Me.TabPermisos.Controls.Add(Me.chkElementoSeguro)
        Me.TabPermisos.Flags = 65534
        Me.TabPermisos.LastVisibleSet = True
        resources.ApplyResources(Me.TabPermisos, "TabPermisos")
        Me.TabPermisos.Name = "TabPermisos"
        Me.TabPermisos.UniqueName = "4A161573FD1E4F9907AB4958D19A2839"
        '
        'KryptonWrapLabel1
        '
        resources.ApplyResources(Me.KryptonWrapLabel1, "KryptonWrapLabel1")
        Me.KryptonWrapLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.KryptonWrapLabel1.Name = "KryptonWrapLabel1"
        '
        'txtPropietario
        '
        Me.txtPropietario.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnPropietario})
        resources.ApplyResources(Me.txtPropietario, "txtPropietario")
        Me.txtPropietario.Name = "txtPropietario"
        Me.txtPropietario.ReadOnly = True
        '
        'btnPropietario
        '
        Me.btnPropietario.Image = Global.Sydadex.UI.My.Resources.Resources.btnEdit
        Me.btnPropietario.UniqueName = "90713151850A418497A68439536E5F15"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        Me.Label5.Values.Text = resources.GetString("Label5.Values.Text")
        '
        'PanelPermisos
        '
        resources.ApplyResources(Me.PanelPermisos, "PanelPermisos")
        Me.PanelPermisos.Name = "PanelPermisos"
        '
        'chkElementoSeguro
        '
        Me.chkElementoSeguro.Checked = True
        Me.chkElementoSeguro.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.chkElementoSeguro, "chkElementoSeguro")
        Me.chkElementoSeguro.Name = "chkElementoSeguro"
        Me.chkElementoSeguro.Values.Text = resources.GetString("chkElementoSeguro.Values.Text")
        '
        'FrmCubo
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tabAvanzados)
        Me.Name = "FrmCubo"
        CType(Me.KryptonSplitContainer1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonSplitContainer1.Panel1.ResumeLayout(False)
        CType(Me.KryptonSplitContainer1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonSplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.KryptonSplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonSplitContainer1.ResumeLayout(False)
        CType(Me.KryptonHeaderGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonHeaderGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup1.ResumeLayout(False)
        CType(Me.KryptonHeaderGroup2.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonHeaderGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup2.ResumeLayout(False)
        CType(Me.tabAvanzados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAvanzados.ResumeLayout(False)
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage1.ResumeLayout(False)
        Me.KryptonPage1.PerformLayout()
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage2.ResumeLayout(False)
        Me.KryptonPage2.PerformLayout()
        CType(Me.KryptonGroupBox1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox1.Panel.ResumeLayout(False)
        Me.KryptonGroupBox1.Panel.PerformLayout()
        CType(Me.KryptonGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox1.ResumeLayout(False)
        CType(Me.icoWarning, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabPermisos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPermisos.ResumeLayout(False)
        Me.TabPermisos.PerformLayout()
        CType(Me.PanelPermisos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonSplitContainer1 As ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
    Friend WithEvents KryptonHeaderGroup1 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents KryptonHeaderGroup2 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lnkUltimoLog As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents tabAvanzados As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage1 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents TabPermisos As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonWrapLabel1 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents txtPropietario As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PanelPermisos As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents chkElementoSeguro As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonWrapLabel2 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents KryptonPage2 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonGroupBox1 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents RadioSolucion As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents RadioIsolated As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents RadioNoGuardar As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonWrapLabel3 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents txtInfo As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents icoWarning As System.Windows.Forms.PictureBox
    Friend WithEvents udRegistros As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents udTimeout As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents Label10 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnPropietario As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents txtNombre As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtCatalogoOrigen As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btnCatalogoOrigen As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents btnVerSql As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
End Class
End Namespace
