Namespace Aplicaciones
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFormatoCondicional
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmFormatoCondicional))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.ListTipoFormato = New ComponentFactory.Krypton.Toolkit.KryptonListBox()
        Me.TabControl1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.TabEscala2 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.Label1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtIndicador1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnIndicador1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.cboTipoEscala1 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.Label3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GroupBox1 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.txtValorMax1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtValorMin1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.ColorMax1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.Label4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ColorMin1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.Label2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chkExtremoSuperior1 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkExtremoInferior1 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.TabEscala3 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkExtremoSuperior2 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkExtremoInferior2 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.Label5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtIndicador2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnIndicador2 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.cboTipoEscala2 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.Label7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GroupBox4 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.txtValorMax2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtValorIntermadio2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.ColorMax2 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.Label6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtValorMin2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.ColorIntermedio1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.Label9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ColorMin2 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.Label8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TabTopBottom = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.ColorFuente1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.ColorFondo1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.Label11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtIndicador3 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnIndicador3 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.txtValorTopBottom = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.cboSubTipoTopBottom = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cboTipoTopBottom = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.Label13 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TabIntervalo = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.lblY = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtMinIntervalo = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtMaxIntervalo = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.cboTipoIntervalo = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.Label17 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ColorFuente2 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.ColorFondo2 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.Label15 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label16 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label14 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtIndicador4 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnIndicador4 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.TabFormula = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.ColorFuente3 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.ColorFondo3 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.Label19 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label20 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.PanelFormula = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog

        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        CType(Me.TabEscala2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabEscala2.SuspendLayout()
        CType(Me.cboTipoEscala1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBox1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.Panel.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.ColorMax1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorMin1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabEscala3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabEscala3.SuspendLayout()
        CType(Me.cboTipoEscala2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBox4.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.Panel.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.ColorMax2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorIntermedio1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorMin2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabTopBottom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabTopBottom.SuspendLayout()
        CType(Me.ColorFuente1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorFondo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSubTipoTopBottom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTipoTopBottom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabIntervalo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabIntervalo.SuspendLayout()
        CType(Me.cboTipoIntervalo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorFuente2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorFondo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabFormula, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabFormula.SuspendLayout()
        CType(Me.ColorFuente3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorFondo3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelFormula, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        resources.ApplyResources(Me.SplitContainer1, "SplitContainer1")
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.ListTipoFormato)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.TabControl1)
        '
        'ListTipoFormato
        '
        resources.ApplyResources(Me.ListTipoFormato, "ListTipoFormato")
        Me.ListTipoFormato.FormattingEnabled = True
        Me.ListTipoFormato.Items.AddRange(New Object() {resources.GetString("ListTipoFormato.Items"), resources.GetString("ListTipoFormato.Items1"), resources.GetString("ListTipoFormato.Items2"), resources.GetString("ListTipoFormato.Items3"), resources.GetString("ListTipoFormato.Items4")})
        Me.ListTipoFormato.Name = "ListTipoFormato"
        '
        'TabControl1
        '
        Me.TabControl1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.TabControl1.Button.ContextButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.TabEscala2, Me.TabEscala3, Me.TabTopBottom, Me.TabIntervalo, Me.TabFormula})
        Me.TabControl1.SelectedIndex = 4
        '
        'TabEscala2
        '
        Me.TabEscala2.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabEscala2.Controls.Add(Me.Label1)
        Me.TabEscala2.Controls.Add(Me.txtIndicador1)
        Me.TabEscala2.Controls.Add(Me.cboTipoEscala1)
        Me.TabEscala2.Controls.Add(Me.Label3)
        Me.TabEscala2.Controls.Add(Me.GroupBox1)
        Me.TabEscala2.Controls.Add(Me.chkExtremoSuperior1)
        Me.TabEscala2.Controls.Add(Me.chkExtremoInferior1)
        Me.TabEscala2.Flags = 65534
        Me.TabEscala2.LastVisibleSet = True
        resources.ApplyResources(Me.TabEscala2, "TabEscala2")
        Me.TabEscala2.Name = "TabEscala2"
        Me.TabEscala2.UniqueName = "4A2382E8174F4E24929A3918E4C4DAAF"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.Label1.Values.Text = resources.GetString("Label1.Values.Text")
        '
        'txtIndicador1
        '
        resources.ApplyResources(Me.txtIndicador1, "txtIndicador1")
        Me.txtIndicador1.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnIndicador1})
        Me.txtIndicador1.Name = "txtIndicador1"
        Me.txtIndicador1.ReadOnly = True
        Me.btnIndicador1.Image = My.Resources.Resources.btnEdit
        Me.btnIndicador1.UniqueName = "4D48E01BE5DD486A4A876A2AB7E6D571"
        '
        'cboTipoEscala1
        '
        resources.ApplyResources(Me.cboTipoEscala1, "cboTipoEscala1")
        Me.cboTipoEscala1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipoEscala1.DropDownWidth = 355
        Me.cboTipoEscala1.FormattingEnabled = True
        Me.cboTipoEscala1.Items.AddRange(New Object() {resources.GetString("cboTipoEscala1.Items"), resources.GetString("cboTipoEscala1.Items1"), resources.GetString("cboTipoEscala1.Items2")})
        Me.cboTipoEscala1.Name = "cboTipoEscala1"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.Label3.Values.Text = resources.GetString("Label3.Values.Text")
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        '
        'GroupBox1.Panel
        '
        Me.GroupBox1.Panel.Controls.Add(Me.txtValorMax1)
        Me.GroupBox1.Panel.Controls.Add(Me.txtValorMin1)
        Me.GroupBox1.Panel.Controls.Add(Me.ColorMax1)
        Me.GroupBox1.Panel.Controls.Add(Me.Label4)
        Me.GroupBox1.Panel.Controls.Add(Me.ColorMin1)
        Me.GroupBox1.Panel.Controls.Add(Me.Label2)
        Me.GroupBox1.Values.Heading = resources.GetString("GroupBox1.Values.Heading")
        '
        'txtValorMax1
        '
        resources.ApplyResources(Me.txtValorMax1, "txtValorMax1")
        Me.txtValorMax1.Name = "txtValorMax1"
        '
        'txtValorMin1
        '
        resources.ApplyResources(Me.txtValorMin1, "txtValorMin1")
        Me.txtValorMin1.Name = "txtValorMin1"
        '
        'ColorMax1
        '
        resources.ApplyResources(Me.ColorMax1, "ColorMax1")
        Me.ColorMax1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorMax1.Name = "ColorMax1"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.Label4.Values.Text = resources.GetString("Label4.Values.Text")
        '
        'ColorMin1
        '
        resources.ApplyResources(Me.ColorMin1, "ColorMin1")
        Me.ColorMin1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorMin1.Name = "ColorMin1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.Label2.Values.Text = resources.GetString("Label2.Values.Text")
        '
        'chkExtremoSuperior1
        '
        resources.ApplyResources(Me.chkExtremoSuperior1, "chkExtremoSuperior1")
        Me.chkExtremoSuperior1.Checked = True
        Me.chkExtremoSuperior1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkExtremoSuperior1.Name = "chkExtremoSuperior1"
        Me.chkExtremoSuperior1.Values.Text = resources.GetString("chkExtremoSuperior1.Values.Text")
        '
        'chkExtremoInferior1
        '
        resources.ApplyResources(Me.chkExtremoInferior1, "chkExtremoInferior1")
        Me.chkExtremoInferior1.Checked = True
        Me.chkExtremoInferior1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkExtremoInferior1.Name = "chkExtremoInferior1"
        Me.chkExtremoInferior1.Values.Text = resources.GetString("chkExtremoInferior1.Values.Text")
        '
        'TabEscala3
        '
        Me.TabEscala3.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabEscala3.Controls.Add(Me.chkExtremoSuperior2)
        Me.TabEscala3.Controls.Add(Me.chkExtremoInferior2)
        Me.TabEscala3.Controls.Add(Me.Label5)
        Me.TabEscala3.Controls.Add(Me.txtIndicador2)
        Me.TabEscala3.Controls.Add(Me.cboTipoEscala2)
        Me.TabEscala3.Controls.Add(Me.Label7)
        Me.TabEscala3.Controls.Add(Me.GroupBox4)
        Me.TabEscala3.Flags = 65534
        Me.TabEscala3.LastVisibleSet = True
        resources.ApplyResources(Me.TabEscala3, "TabEscala3")
        Me.TabEscala3.Name = "TabEscala3"
        Me.TabEscala3.UniqueName = "F5616B8A8C70443687BCE9A58E8D42CA"
        '
        'chkExtremoSuperior2
        '
        resources.ApplyResources(Me.chkExtremoSuperior2, "chkExtremoSuperior2")
        Me.chkExtremoSuperior2.Checked = True
        Me.chkExtremoSuperior2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkExtremoSuperior2.Name = "chkExtremoSuperior2"
        Me.chkExtremoSuperior2.Values.Text = resources.GetString("chkExtremoSuperior2.Values.Text")
        '
        'chkExtremoInferior2
        '
        resources.ApplyResources(Me.chkExtremoInferior2, "chkExtremoInferior2")
        Me.chkExtremoInferior2.Checked = True
        Me.chkExtremoInferior2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkExtremoInferior2.Name = "chkExtremoInferior2"
        Me.chkExtremoInferior2.Values.Text = resources.GetString("chkExtremoInferior2.Values.Text")
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        Me.Label5.Values.Text = resources.GetString("Label5.Values.Text")
        '
        'txtIndicador2
        '
        resources.ApplyResources(Me.txtIndicador2, "txtIndicador2")
        Me.txtIndicador2.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnIndicador2})
        Me.txtIndicador2.Name = "txtIndicador2"
        Me.txtIndicador2.ReadOnly = True
        Me.btnIndicador2.Image = My.Resources.Resources.btnEdit
        Me.btnIndicador2.UniqueName = "342FC129AFBC481931BD2A0F54A2C88D"
        '
        'cboTipoEscala2
        '
        resources.ApplyResources(Me.cboTipoEscala2, "cboTipoEscala2")
        Me.cboTipoEscala2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipoEscala2.DropDownWidth = 355
        Me.cboTipoEscala2.FormattingEnabled = True
        Me.cboTipoEscala2.Items.AddRange(New Object() {resources.GetString("cboTipoEscala2.Items"), resources.GetString("cboTipoEscala2.Items1"), resources.GetString("cboTipoEscala2.Items2")})
        Me.cboTipoEscala2.Name = "cboTipoEscala2"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        Me.Label7.Values.Text = resources.GetString("Label7.Values.Text")
        '
        'GroupBox4
        '
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Name = "GroupBox4"
        '
        'GroupBox4.Panel
        '
        Me.GroupBox4.Panel.Controls.Add(Me.txtValorMax2)
        Me.GroupBox4.Panel.Controls.Add(Me.txtValorIntermadio2)
        Me.GroupBox4.Panel.Controls.Add(Me.ColorMax2)
        Me.GroupBox4.Panel.Controls.Add(Me.Label6)
        Me.GroupBox4.Panel.Controls.Add(Me.txtValorMin2)
        Me.GroupBox4.Panel.Controls.Add(Me.ColorIntermedio1)
        Me.GroupBox4.Panel.Controls.Add(Me.Label9)
        Me.GroupBox4.Panel.Controls.Add(Me.ColorMin2)
        Me.GroupBox4.Panel.Controls.Add(Me.Label8)
        Me.GroupBox4.Values.Heading = resources.GetString("GroupBox4.Values.Heading")
        '
        'txtValorMax2
        '
        resources.ApplyResources(Me.txtValorMax2, "txtValorMax2")
        Me.txtValorMax2.Name = "txtValorMax2"
        '
        'txtValorIntermadio2
        '
        resources.ApplyResources(Me.txtValorIntermadio2, "txtValorIntermadio2")
        Me.txtValorIntermadio2.Name = "txtValorIntermadio2"
        '
        'ColorMax2
        '
        resources.ApplyResources(Me.ColorMax2, "ColorMax2")
        Me.ColorMax2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorMax2.Name = "ColorMax2"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        Me.Label6.Values.Text = resources.GetString("Label6.Values.Text")
        '
        'txtValorMin2
        '
        resources.ApplyResources(Me.txtValorMin2, "txtValorMin2")
        Me.txtValorMin2.Name = "txtValorMin2"
        '
        'ColorIntermedio1
        '
        resources.ApplyResources(Me.ColorIntermedio1, "ColorIntermedio1")
        Me.ColorIntermedio1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorIntermedio1.Name = "ColorIntermedio1"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        Me.Label9.Values.Text = resources.GetString("Label9.Values.Text")
        '
        'ColorMin2
        '
        resources.ApplyResources(Me.ColorMin2, "ColorMin2")
        Me.ColorMin2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorMin2.Name = "ColorMin2"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        Me.Label8.Values.Text = resources.GetString("Label8.Values.Text")
        '
        'TabTopBottom
        '
        Me.TabTopBottom.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabTopBottom.Controls.Add(Me.ColorFuente1)
        Me.TabTopBottom.Controls.Add(Me.ColorFondo1)
        Me.TabTopBottom.Controls.Add(Me.Label11)
        Me.TabTopBottom.Controls.Add(Me.txtIndicador3)
        Me.TabTopBottom.Controls.Add(Me.txtValorTopBottom)
        Me.TabTopBottom.Controls.Add(Me.cboSubTipoTopBottom)
        Me.TabTopBottom.Controls.Add(Me.cboTipoTopBottom)
        Me.TabTopBottom.Controls.Add(Me.Label13)
        Me.TabTopBottom.Controls.Add(Me.Label12)
        Me.TabTopBottom.Controls.Add(Me.Label10)
        Me.TabTopBottom.Flags = 65534
        Me.TabTopBottom.LastVisibleSet = True
        resources.ApplyResources(Me.TabTopBottom, "TabTopBottom")
        Me.TabTopBottom.Name = "TabTopBottom"
        Me.TabTopBottom.UniqueName = "FFCD0B0871CD4AB059BA55B3B01E60EF"
        '
        'ColorFuente1
        '
        Me.ColorFuente1.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.ColorFuente1, "ColorFuente1")
        Me.ColorFuente1.Name = "ColorFuente1"
        '
        'ColorFondo1
        '
        Me.ColorFondo1.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.ColorFondo1, "ColorFondo1")
        Me.ColorFondo1.Name = "ColorFondo1"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        Me.Label11.Values.Text = resources.GetString("Label11.Values.Text")
        '
        'txtIndicador3
        '
        resources.ApplyResources(Me.txtIndicador3, "txtIndicador3")
        Me.txtIndicador3.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnIndicador3})
        Me.txtIndicador3.Name = "txtIndicador3"
        Me.txtIndicador3.ReadOnly = True
        Me.btnIndicador3.Image = My.Resources.Resources.btnEdit
        Me.btnIndicador3.UniqueName = "D2DECA12016B4136269E0B42A38B4C7F"
        '
        'txtValorTopBottom
        '
        resources.ApplyResources(Me.txtValorTopBottom, "txtValorTopBottom")
        Me.txtValorTopBottom.Name = "txtValorTopBottom"
        '
        'cboSubTipoTopBottom
        '
        resources.ApplyResources(Me.cboSubTipoTopBottom, "cboSubTipoTopBottom")
        Me.cboSubTipoTopBottom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSubTipoTopBottom.DropDownWidth = 216
        Me.cboSubTipoTopBottom.FormattingEnabled = True
        Me.cboSubTipoTopBottom.Items.AddRange(New Object() {resources.GetString("cboSubTipoTopBottom.Items"), resources.GetString("cboSubTipoTopBottom.Items1"), resources.GetString("cboSubTipoTopBottom.Items2")})
        Me.cboSubTipoTopBottom.Name = "cboSubTipoTopBottom"
        '
        'cboTipoTopBottom
        '
        Me.cboTipoTopBottom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipoTopBottom.DropDownWidth = 79
        Me.cboTipoTopBottom.FormattingEnabled = True
        Me.cboTipoTopBottom.Items.AddRange(New Object() {resources.GetString("cboTipoTopBottom.Items"), resources.GetString("cboTipoTopBottom.Items1")})
        resources.ApplyResources(Me.cboTipoTopBottom, "cboTipoTopBottom")
        Me.cboTipoTopBottom.Name = "cboTipoTopBottom"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        Me.Label13.Values.Text = resources.GetString("Label13.Values.Text")
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        Me.Label12.Values.Text = resources.GetString("Label12.Values.Text")
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        Me.Label10.Values.Text = resources.GetString("Label10.Values.Text")
        '
        'TabIntervalo
        '
        Me.TabIntervalo.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabIntervalo.Controls.Add(Me.lblY)
        Me.TabIntervalo.Controls.Add(Me.txtMinIntervalo)
        Me.TabIntervalo.Controls.Add(Me.txtMaxIntervalo)
        Me.TabIntervalo.Controls.Add(Me.cboTipoIntervalo)
        Me.TabIntervalo.Controls.Add(Me.Label17)
        Me.TabIntervalo.Controls.Add(Me.ColorFuente2)
        Me.TabIntervalo.Controls.Add(Me.ColorFondo2)
        Me.TabIntervalo.Controls.Add(Me.Label15)
        Me.TabIntervalo.Controls.Add(Me.Label16)
        Me.TabIntervalo.Controls.Add(Me.Label14)
        Me.TabIntervalo.Controls.Add(Me.txtIndicador4)
        Me.TabIntervalo.Flags = 65534
        Me.TabIntervalo.LastVisibleSet = True
        resources.ApplyResources(Me.TabIntervalo, "TabIntervalo")
        Me.TabIntervalo.Name = "TabIntervalo"
        Me.TabIntervalo.UniqueName = "2BF4443D661F4F339B991523790D44B9"
        '
        'lblY
        '
        resources.ApplyResources(Me.lblY, "lblY")
        Me.lblY.Name = "lblY"
        Me.lblY.Values.Text = resources.GetString("lblY.Values.Text")
        '
        'txtMinIntervalo
        '
        resources.ApplyResources(Me.txtMinIntervalo, "txtMinIntervalo")
        Me.txtMinIntervalo.Name = "txtMinIntervalo"
        '
        'txtMaxIntervalo
        '
        resources.ApplyResources(Me.txtMaxIntervalo, "txtMaxIntervalo")
        Me.txtMaxIntervalo.Name = "txtMaxIntervalo"
        '
        'cboTipoIntervalo
        '
        Me.cboTipoIntervalo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipoIntervalo.DropDownWidth = 109
        Me.cboTipoIntervalo.FormattingEnabled = True
        resources.ApplyResources(Me.cboTipoIntervalo, "cboTipoIntervalo")
        Me.cboTipoIntervalo.Name = "cboTipoIntervalo"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        Me.Label17.Values.Text = resources.GetString("Label17.Values.Text")
        '
        'ColorFuente2
        '
        Me.ColorFuente2.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.ColorFuente2, "ColorFuente2")
        Me.ColorFuente2.Name = "ColorFuente2"
        '
        'ColorFondo2
        '
        Me.ColorFondo2.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.ColorFondo2, "ColorFondo2")
        Me.ColorFondo2.Name = "ColorFondo2"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        Me.Label15.Values.Text = resources.GetString("Label15.Values.Text")
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        Me.Label16.Values.Text = resources.GetString("Label16.Values.Text")
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        Me.Label14.Values.Text = resources.GetString("Label14.Values.Text")
        '
        'txtIndicador4
        '
        resources.ApplyResources(Me.txtIndicador4, "txtIndicador4")
        Me.txtIndicador4.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnIndicador4})
        Me.txtIndicador4.Name = "txtIndicador4"
        Me.txtIndicador4.ReadOnly = True
        Me.btnIndicador4.Image = My.Resources.Resources.btnEdit
        Me.btnIndicador4.UniqueName = "2323FE6CDD654DF1DBB2E359C210C935"
        '
        'TabFormula
        '
        Me.TabFormula.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabFormula.Controls.Add(Me.ColorFuente3)
        Me.TabFormula.Controls.Add(Me.ColorFondo3)
        Me.TabFormula.Controls.Add(Me.Label19)
        Me.TabFormula.Controls.Add(Me.Label20)
        Me.TabFormula.Controls.Add(Me.PanelFormula)
        Me.TabFormula.Flags = 65534
        Me.TabFormula.LastVisibleSet = True
        resources.ApplyResources(Me.TabFormula, "TabFormula")
        Me.TabFormula.Name = "TabFormula"
        Me.TabFormula.UniqueName = "D30CD1E8D5EB40293BA28890D60F0326"
        '
        'ColorFuente3
        '
        Me.ColorFuente3.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.ColorFuente3, "ColorFuente3")
        Me.ColorFuente3.Name = "ColorFuente3"
        '
        'ColorFondo3
        '
        Me.ColorFondo3.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.ColorFondo3, "ColorFondo3")
        Me.ColorFondo3.Name = "ColorFondo3"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        Me.Label19.Values.Text = resources.GetString("Label19.Values.Text")
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        Me.Label20.Values.Text = resources.GetString("Label20.Values.Text")
        '
        'PanelFormula
        '
        resources.ApplyResources(Me.PanelFormula, "PanelFormula")
        Me.PanelFormula.Name = "PanelFormula"
        Me.PanelFormula.PanelBackStyle = CType(19, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        '
        'FrmFormatoCondicional
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "FrmFormatoCondicional"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        CType(Me.TabEscala2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabEscala2.ResumeLayout(False)
        Me.TabEscala2.PerformLayout()
        CType(Me.cboTipoEscala1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupBox1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.Panel.ResumeLayout(False)
        Me.GroupBox1.Panel.PerformLayout()
        CType(Me.GroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.ColorMax1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorMin1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabEscala3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabEscala3.ResumeLayout(False)
        Me.TabEscala3.PerformLayout()
        CType(Me.cboTipoEscala2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupBox4.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.Panel.ResumeLayout(False)
        Me.GroupBox4.Panel.PerformLayout()
        CType(Me.GroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.ColorMax2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorIntermedio1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorMin2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabTopBottom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabTopBottom.ResumeLayout(False)
        Me.TabTopBottom.PerformLayout()
        CType(Me.ColorFuente1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorFondo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSubTipoTopBottom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTipoTopBottom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabIntervalo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabIntervalo.ResumeLayout(False)
        Me.TabIntervalo.PerformLayout()
        CType(Me.cboTipoIntervalo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorFuente2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorFondo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabFormula, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabFormula.ResumeLayout(False)
        Me.TabFormula.PerformLayout()
        CType(Me.ColorFuente3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorFondo3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelFormula, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents ListTipoFormato As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Friend WithEvents TabControl1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents TabEscala2 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents TabEscala3 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents txtIndicador1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TabTopBottom As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents TabIntervalo As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents TabFormula As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkExtremoInferior1 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents GroupBox1 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents txtValorMin1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents ColorMin1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents Label2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cboTipoEscala1 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents txtValorMax1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents ColorMax1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents Label4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkExtremoSuperior1 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents Label5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtIndicador2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents cboTipoEscala2 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents txtValorMax2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents ColorMax2 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents Label6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GroupBox4 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents txtValorMin2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents ColorMin2 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents Label8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkExtremoSuperior2 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkExtremoInferior2 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents txtValorIntermadio2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents ColorIntermedio1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents Label9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtValorTopBottom As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents cboSubTipoTopBottom As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cboTipoTopBottom As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents Label10 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ColorFuente1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents ColorFondo1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents Label11 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtIndicador3 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label13 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label12 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblY As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtMinIntervalo As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtMaxIntervalo As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents cboTipoIntervalo As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents Label17 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ColorFuente2 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents ColorFondo2 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents Label15 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label16 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label14 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtIndicador4 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents PanelFormula As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents ColorFuente3 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents ColorFondo3 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents Label19 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label20 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnIndicador1 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents btnIndicador2 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents btnIndicador3 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents btnIndicador4 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
End Class
End Namespace
