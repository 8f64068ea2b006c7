Namespace Catalogos
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRelacion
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmRelacion))
        Me.panelTabla1 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.btnSeleccionarTabla1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.panelTabla2 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.btnSeleccionarTabla2 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.checkOuter1 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CheckOuter2 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.TabControl1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.TabRelacion = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonGroupWhere = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.synWhere = New QWhale.Editor.SyntaxEdit(Me.components)
        Me.LanguageParser1 = New QWhale.Syntax.Schemes.LanguageParser()
        Me.txtNombre = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.chkAutoNombre = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chkAutoWhere = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.TabComprobacion = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.txtInfracciones3 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnVerSQL3 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.Label5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chkComprobar1 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.txtFechaComprobacion = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnComprobarRelacion = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.Label3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chkComprobar2 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkComprobar3 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.txtInfracciones2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnVerSql2 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.txtInfracciones1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnVerSql1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.Label6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        CType(Me.panelTabla1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panelTabla1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelTabla1.SuspendLayout()
        CType(Me.panelTabla2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panelTabla2.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelTabla2.SuspendLayout()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        CType(Me.TabRelacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabRelacion.SuspendLayout()
        CType(Me.KryptonGroupWhere, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroupWhere.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroupWhere.Panel.SuspendLayout()
        Me.KryptonGroupWhere.SuspendLayout()
        CType(Me.TabComprobacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabComprobacion.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panelTabla1
        '
        resources.ApplyResources(Me.panelTabla1, "panelTabla1")
        Me.panelTabla1.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.btnSeleccionarTabla1})
        Me.panelTabla1.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.DockInactive
        Me.panelTabla1.HeaderVisibleSecondary = False
        Me.panelTabla1.Name = "panelTabla1"
        Me.panelTabla1.ValuesPrimary.Heading = resources.GetString("panelTabla1.ValuesPrimary.Heading")
        Me.panelTabla1.ValuesPrimary.Image = CType(resources.GetObject("panelTabla1.ValuesPrimary.Image"), System.Drawing.Image)
        '
        'btnSeleccionarTabla1
        '
        Me.btnSeleccionarTabla1.Image = My.Resources.Resources.btnEdit
        resources.ApplyResources(Me.btnSeleccionarTabla1, "btnSeleccionarTabla1")
        Me.btnSeleccionarTabla1.UniqueName = "F9C162B534B24BEC3A8C0415C51C13E0"
        '
        'panelTabla2
        '
        resources.ApplyResources(Me.panelTabla2, "panelTabla2")
        Me.panelTabla2.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.btnSeleccionarTabla2})
        Me.panelTabla2.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.DockInactive
        Me.panelTabla2.HeaderVisibleSecondary = False
        Me.panelTabla2.Name = "panelTabla2"
        Me.panelTabla2.ValuesPrimary.Heading = resources.GetString("panelTabla2.ValuesPrimary.Heading")
        Me.panelTabla2.ValuesPrimary.Image = CType(resources.GetObject("panelTabla2.ValuesPrimary.Image"), System.Drawing.Image)
        '
        'btnSeleccionarTabla2
        '
        Me.btnSeleccionarTabla2.Image = My.Resources.Resources.btnEdit
        resources.ApplyResources(Me.btnSeleccionarTabla2, "btnSeleccionarTabla2")
        Me.btnSeleccionarTabla2.UniqueName = "2308073674AD492FCA90CE66DD2ACBB4"
        '
        'checkOuter1
        '
        resources.ApplyResources(Me.checkOuter1, "checkOuter1")
        Me.checkOuter1.Name = "checkOuter1"
        Me.checkOuter1.Values.Text = resources.GetString("checkOuter1.Values.Text")
        '
        'CheckOuter2
        '
        resources.ApplyResources(Me.CheckOuter2, "CheckOuter2")
        Me.CheckOuter2.Name = "CheckOuter2"
        Me.CheckOuter2.Values.Text = resources.GetString("CheckOuter2.Values.Text")
        '
        'TabControl1
        '
        Me.TabControl1.Bar.BarOrientation = ComponentFactory.Krypton.Toolkit.VisualOrientation.Left
        Me.TabControl1.Bar.ItemOrientation = ComponentFactory.Krypton.Toolkit.ButtonOrientation.FixedTop
        Me.TabControl1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.TabControl1.Button.ContextButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.TabRelacion, Me.TabComprobacion})
        Me.TabControl1.SelectedIndex = 0
        '
        'TabRelacion
        '
        Me.TabRelacion.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabRelacion.Controls.Add(Me.CheckOuter2)
        Me.TabRelacion.Controls.Add(Me.checkOuter1)
        Me.TabRelacion.Controls.Add(Me.panelTabla1)
        Me.TabRelacion.Controls.Add(Me.panelTabla2)
        Me.TabRelacion.Controls.Add(Me.KryptonGroupWhere)
        Me.TabRelacion.Controls.Add(Me.txtNombre)
        Me.TabRelacion.Controls.Add(Me.chkAutoNombre)
        Me.TabRelacion.Controls.Add(Me.KryptonLabel1)
        Me.TabRelacion.Controls.Add(Me.Label4)
        Me.TabRelacion.Controls.Add(Me.chkAutoWhere)
        Me.TabRelacion.Flags = 65534
        Me.TabRelacion.LastVisibleSet = True
        resources.ApplyResources(Me.TabRelacion, "TabRelacion")
        Me.TabRelacion.Name = "TabRelacion"
        Me.TabRelacion.UniqueName = "6B7987871C134817B1A1D0C711A19D2E"
        '
        'KryptonGroupWhere
        '
        resources.ApplyResources(Me.KryptonGroupWhere, "KryptonGroupWhere")
        Me.KryptonGroupWhere.Name = "KryptonGroupWhere"
        '
        'KryptonGroupWhere.Panel
        '
        Me.KryptonGroupWhere.Panel.Controls.Add(Me.synWhere)
        '
        'synWhere
        '
        Me.synWhere.BackColor = System.Drawing.SystemColors.Window
        Me.synWhere.BorderStyle = QWhale.Common.EditBorderStyle.None
        Me.synWhere.Braces.BracesOptions = QWhale.Editor.TextSource.BracesOptions.Highlight
        Me.synWhere.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.synWhere, "synWhere")
        Me.synWhere.Gutter.Options = QWhale.Editor.GutterOptions.None
        Me.synWhere.Gutter.Visible = False
        Me.synWhere.Lexer = Me.LanguageParser1
        Me.synWhere.Name = "synWhere"
        '
        'LanguageParser1
        '
        Me.LanguageParser1.DefaultState = 0
        Me.LanguageParser1.XmlScheme = resources.GetString("LanguageParser1.XmlScheme")
        '
        'txtNombre
        '
        resources.ApplyResources(Me.txtNombre, "txtNombre")
        Me.txtNombre.Name = "txtNombre"
        '
        'chkAutoNombre
        '
        resources.ApplyResources(Me.chkAutoNombre, "chkAutoNombre")
        Me.chkAutoNombre.Name = "chkAutoNombre"
        Me.chkAutoNombre.Values.Text = resources.GetString("chkAutoNombre.Values.Text")
        '
        'KryptonLabel1
        '
        resources.ApplyResources(Me.KryptonLabel1, "KryptonLabel1")
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Values.Text = resources.GetString("KryptonLabel1.Values.Text")
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.Label4.Values.Text = resources.GetString("Label4.Values.Text")
        '
        'chkAutoWhere
        '
        resources.ApplyResources(Me.chkAutoWhere, "chkAutoWhere")
        Me.chkAutoWhere.Name = "chkAutoWhere"
        Me.chkAutoWhere.Values.Text = resources.GetString("chkAutoWhere.Values.Text")
        '
        'TabComprobacion
        '
        Me.TabComprobacion.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabComprobacion.Controls.Add(Me.PictureBox3)
        Me.TabComprobacion.Controls.Add(Me.PictureBox2)
        Me.TabComprobacion.Controls.Add(Me.PictureBox1)
        Me.TabComprobacion.Controls.Add(Me.txtInfracciones3)
        Me.TabComprobacion.Controls.Add(Me.Label5)
        Me.TabComprobacion.Controls.Add(Me.chkComprobar1)
        Me.TabComprobacion.Controls.Add(Me.txtFechaComprobacion)
        Me.TabComprobacion.Controls.Add(Me.Label3)
        Me.TabComprobacion.Controls.Add(Me.chkComprobar2)
        Me.TabComprobacion.Controls.Add(Me.chkComprobar3)
        Me.TabComprobacion.Controls.Add(Me.txtInfracciones2)
        Me.TabComprobacion.Controls.Add(Me.txtInfracciones1)
        Me.TabComprobacion.Controls.Add(Me.Label6)
        Me.TabComprobacion.Controls.Add(Me.Label7)
        Me.TabComprobacion.Flags = 65534
        Me.TabComprobacion.LastVisibleSet = True
        resources.ApplyResources(Me.TabComprobacion, "TabComprobacion")
        Me.TabComprobacion.Name = "TabComprobacion"
        Me.TabComprobacion.UniqueName = "120C5F1E8B2B4167588DCE5DC95CD4A5"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.PictureBox3, "PictureBox3")
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Tag = "Todos los registros de la Tabla 2 se relacionan con un único registro de Tabla 1."
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.PictureBox2, "PictureBox2")
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Tag = "Todos los registros no nulos de la Tabla 2 se relacionan con un único registro de " &
    "Tabla 1."
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Tag = "No hay repetidos en los campos de la Tabla 1 que intervienen en la relación."
        '
        'txtInfracciones3
        '
        Me.txtInfracciones3.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnVerSQL3})
        resources.ApplyResources(Me.txtInfracciones3, "txtInfracciones3")
        Me.txtInfracciones3.Name = "txtInfracciones3"
        Me.txtInfracciones3.ReadOnly = True
        '
        'btnVerSQL3
        '
        resources.ApplyResources(Me.btnVerSQL3, "btnVerSQL3")
        Me.btnVerSQL3.UniqueName = "A05757A264CE4575A58F97AAA471A335"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        Me.Label5.Values.Text = resources.GetString("Label5.Values.Text")
        '
        'chkComprobar1
        '
        resources.ApplyResources(Me.chkComprobar1, "chkComprobar1")
        Me.chkComprobar1.Name = "chkComprobar1"
        Me.chkComprobar1.StateCommon.LongText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkComprobar1.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkComprobar1.Values.Text = resources.GetString("chkComprobar1.Values.Text")
        '
        'txtFechaComprobacion
        '
        Me.txtFechaComprobacion.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnComprobarRelacion})
        resources.ApplyResources(Me.txtFechaComprobacion, "txtFechaComprobacion")
        Me.txtFechaComprobacion.Name = "txtFechaComprobacion"
        Me.txtFechaComprobacion.ReadOnly = True
        '
        'btnComprobarRelacion
        '
        resources.ApplyResources(Me.btnComprobarRelacion, "btnComprobarRelacion")
        Me.btnComprobarRelacion.UniqueName = "FF94F3E1176E48E78BB06BCA824BB1B8"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.Label3.Values.Text = resources.GetString("Label3.Values.Text")
        '
        'chkComprobar2
        '
        resources.ApplyResources(Me.chkComprobar2, "chkComprobar2")
        Me.chkComprobar2.Name = "chkComprobar2"
        Me.chkComprobar2.StateCommon.LongText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkComprobar2.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkComprobar2.Values.Text = resources.GetString("chkComprobar2.Values.Text")
        '
        'chkComprobar3
        '
        resources.ApplyResources(Me.chkComprobar3, "chkComprobar3")
        Me.chkComprobar3.Name = "chkComprobar3"
        Me.chkComprobar3.StateCommon.LongText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkComprobar3.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkComprobar3.Values.Text = resources.GetString("chkComprobar3.Values.Text")
        '
        'txtInfracciones2
        '
        Me.txtInfracciones2.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnVerSql2})
        resources.ApplyResources(Me.txtInfracciones2, "txtInfracciones2")
        Me.txtInfracciones2.Name = "txtInfracciones2"
        Me.txtInfracciones2.ReadOnly = True
        '
        'btnVerSql2
        '
        resources.ApplyResources(Me.btnVerSql2, "btnVerSql2")
        Me.btnVerSql2.UniqueName = "8ABDEE8547CF4615E4A7A14F2AC97CE8"
        '
        'txtInfracciones1
        '
        Me.txtInfracciones1.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnVerSql1})
        resources.ApplyResources(Me.txtInfracciones1, "txtInfracciones1")
        Me.txtInfracciones1.Name = "txtInfracciones1"
        Me.txtInfracciones1.ReadOnly = True
        '
        'btnVerSql1
        '
        resources.ApplyResources(Me.btnVerSql1, "btnVerSql1")
        Me.btnVerSql1.UniqueName = "DCDD45090E9B4FE23B8905389D9DD0D8"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        Me.Label6.Values.Text = resources.GetString("Label6.Values.Text")
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        Me.Label7.Target = Me.checkOuter1
        Me.Label7.Values.Text = resources.GetString("Label7.Values.Text")
        '
        'FrmRelacion
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "FrmRelacion"
        CType(Me.panelTabla1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panelTabla1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelTabla1.ResumeLayout(False)
        CType(Me.panelTabla2.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panelTabla2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelTabla2.ResumeLayout(False)
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        CType(Me.TabRelacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabRelacion.ResumeLayout(False)
        Me.TabRelacion.PerformLayout()
        CType(Me.KryptonGroupWhere.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupWhere.Panel.ResumeLayout(False)
        CType(Me.KryptonGroupWhere, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupWhere.ResumeLayout(False)
        CType(Me.TabComprobacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabComprobacion.ResumeLayout(False)
        Me.TabComprobacion.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents synWhere As QWhale.Editor.SyntaxEdit
    Friend WithEvents LanguageParser1 As QWhale.Syntax.Schemes.LanguageParser
    Private WithEvents TabControl1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Private WithEvents TabRelacion As ComponentFactory.Krypton.Navigator.KryptonPage
    Private WithEvents TabComprobacion As ComponentFactory.Krypton.Navigator.KryptonPage
    Private WithEvents txtNombre As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents chkAutoNombre As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents checkOuter1 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CheckOuter2 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents Label4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents chkAutoWhere As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents txtInfracciones3 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents Label5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents chkComprobar1 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents txtFechaComprobacion As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents Label3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents chkComprobar2 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents chkComprobar3 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents txtInfracciones2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents txtInfracciones1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents Label6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents Label7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents KryptonGroupWhere As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Private WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnComprobarRelacion As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents btnVerSQL3 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents btnVerSql2 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents btnVerSql1 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents PictureBox3 As PictureBox
    Private WithEvents panelTabla1 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Private WithEvents panelTabla2 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents btnSeleccionarTabla1 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents btnSeleccionarTabla2 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
End Class
End Namespace
