Namespace EditorCatalogos
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucHojaEditorSql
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucHojaEditorSql))
        Me.KryptonHeader1 = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.KryptonSplitContainer1 = New ComponentFactory.Krypton.Toolkit.KryptonSplitContainer()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.txtFilename = New System.Windows.Forms.ToolStripStatusLabel()
        Me.synBI = New QWhale.Editor.SyntaxEdit(Me.components)
        Me.LanguageParser1 = New QWhale.Syntax.Schemes.LanguageParser()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnNuevo = New System.Windows.Forms.ToolStripButton()
        Me.btnAbrir = New System.Windows.Forms.ToolStripButton()
        Me.btnGuardar = New System.Windows.Forms.ToolStripSplitButton()
        Me.mnuGuardarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGuardarComoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnVerSQL = New System.Windows.Forms.ToolStripButton()
        Me.btnEjecutar = New System.Windows.Forms.ToolStripButton()
        Me.KryptonNavigator1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.pSQL = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.btnSaveSql = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.synSQL = New QWhale.Editor.SyntaxEdit(Me.components)
        Me.pResultado = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.dgResultado = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.pMensajes = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.txtMensaje = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnCopiar = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        CType(Me.KryptonSplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonSplitContainer1.Panel1,System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonSplitContainer1.Panel1.SuspendLayout
        CType(Me.KryptonSplitContainer1.Panel2,System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonSplitContainer1.Panel2.SuspendLayout
        Me.KryptonSplitContainer1.SuspendLayout
        Me.StatusStrip1.SuspendLayout
        Me.ToolStrip1.SuspendLayout
        CType(Me.KryptonNavigator1,System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator1.SuspendLayout
        CType(Me.pSQL,System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pSQL.SuspendLayout
        CType(Me.pResultado,System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pResultado.SuspendLayout
        CType(Me.dgResultado,System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pMensajes,System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pMensajes.SuspendLayout
        Me.SuspendLayout
        '
        'KryptonHeader1
        '
        Me.KryptonHeader1.AutoSize = false
        Me.KryptonHeader1.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonHeader1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonHeader1.Name = "KryptonHeader1"
        Me.KryptonHeader1.Size = New System.Drawing.Size(581, 42)
        Me.KryptonHeader1.TabIndex = 3
        Me.KryptonHeader1.Values.Description = ""
        Me.KryptonHeader1.Values.Heading = "Editor Sydadex SQL"
        Me.KryptonHeader1.Values.Image = CType(resources.GetObject("KryptonHeader1.Values.Image"),System.Drawing.Image)
        '
        'KryptonSplitContainer1
        '
        Me.KryptonSplitContainer1.Cursor = System.Windows.Forms.Cursors.Default
        Me.KryptonSplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonSplitContainer1.Location = New System.Drawing.Point(0, 42)
        Me.KryptonSplitContainer1.Name = "KryptonSplitContainer1"
        Me.KryptonSplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'KryptonSplitContainer1.Panel1
        '
        Me.KryptonSplitContainer1.Panel1.Controls.Add(Me.StatusStrip1)
        Me.KryptonSplitContainer1.Panel1.Controls.Add(Me.synBI)
        Me.KryptonSplitContainer1.Panel1.Controls.Add(Me.ToolStrip1)
        '
        'KryptonSplitContainer1.Panel2
        '
        Me.KryptonSplitContainer1.Panel2.Controls.Add(Me.KryptonNavigator1)
        Me.KryptonSplitContainer1.Size = New System.Drawing.Size(581, 503)
        Me.KryptonSplitContainer1.SplitterDistance = 280
        Me.KryptonSplitContainer1.TabIndex = 4
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtFilename})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 258)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.Size = New System.Drawing.Size(581, 22)
        Me.StatusStrip1.SizingGrip = false
        Me.StatusStrip1.TabIndex = 19
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'txtFilename
        '
        Me.txtFilename.Name = "txtFilename"
        Me.txtFilename.Size = New System.Drawing.Size(121, 17)
        Me.txtFilename.Text = "ToolStripStatusLabel1"
        '
        'synBI
        '
        Me.synBI.BackColor = System.Drawing.SystemColors.Window
        Me.synBI.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.synBI.Dock = System.Windows.Forms.DockStyle.Fill
        Me.synBI.Font = New System.Drawing.Font("Courier New", 10!)
        Me.synBI.Lexer = Me.LanguageParser1
        Me.synBI.Location = New System.Drawing.Point(0, 31)
        Me.synBI.Name = "synBI"
        Me.synBI.Size = New System.Drawing.Size(581, 249)
        Me.synBI.TabIndex = 1
        Me.synBI.Text = ""
        '
        'LanguageParser1
        '
        Me.LanguageParser1.DefaultState = 0
        Me.LanguageParser1.XmlScheme = resources.GetString("LanguageParser1.XmlScheme")
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Font = New System.Drawing.Font("Segoe UI", 9!)
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNuevo, Me.btnAbrir, Me.btnGuardar, Me.ToolStripSeparator1, Me.btnVerSQL, Me.btnEjecutar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(581, 31)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnNuevo
        '
        Me.btnNuevo.Image = CType(resources.GetObject("btnNuevo.Image"),System.Drawing.Image)
        Me.btnNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNuevo.Name = "btnNuevo"
        Me.btnNuevo.Size = New System.Drawing.Size(70, 28)
        Me.btnNuevo.Text = "Nuevo"
        '
        'btnAbrir
        '
        Me.btnAbrir.Image = CType(resources.GetObject("btnAbrir.Image"),System.Drawing.Image)
        Me.btnAbrir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAbrir.Name = "btnAbrir"
        Me.btnAbrir.Size = New System.Drawing.Size(61, 28)
        Me.btnAbrir.Text = "Abrir"
        '
        'btnGuardar
        '
        Me.btnGuardar.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGuardarToolStripMenuItem, Me.mnuGuardarComoToolStripMenuItem})
        Me.btnGuardar.Image = CType(resources.GetObject("btnGuardar.Image"),System.Drawing.Image)
        Me.btnGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnGuardar.Name = "btnGuardar"
        Me.btnGuardar.Size = New System.Drawing.Size(89, 28)
        Me.btnGuardar.Text = "Guardar"
        '
        'mnuGuardarToolStripMenuItem
        '
        Me.mnuGuardarToolStripMenuItem.Image = CType(resources.GetObject("mnuGuardarToolStripMenuItem.Image"),System.Drawing.Image)
        Me.mnuGuardarToolStripMenuItem.Name = "mnuGuardarToolStripMenuItem"
        Me.mnuGuardarToolStripMenuItem.Size = New System.Drawing.Size(158, 30)
        Me.mnuGuardarToolStripMenuItem.Text = "Guardar"
        '
        'mnuGuardarComoToolStripMenuItem
        '
        Me.mnuGuardarComoToolStripMenuItem.Image = CType(resources.GetObject("mnuGuardarComoToolStripMenuItem.Image"),System.Drawing.Image)
        Me.mnuGuardarComoToolStripMenuItem.Name = "mnuGuardarComoToolStripMenuItem"
        Me.mnuGuardarComoToolStripMenuItem.Size = New System.Drawing.Size(158, 30)
        Me.mnuGuardarComoToolStripMenuItem.Text = "Guardar como"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        'btnVerSQL
        '
        Me.btnVerSQL.Image = CType(resources.GetObject("btnVerSQL.Image"),System.Drawing.Image)
        Me.btnVerSQL.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnVerSQL.Name = "btnVerSQL"
        Me.btnVerSQL.Size = New System.Drawing.Size(102, 28)
        Me.btnVerSQL.Text = "Calcular SQL"
        '
        'btnEjecutar
        '
        Me.btnEjecutar.Image = CType(resources.GetObject("btnEjecutar.Image"),System.Drawing.Image)
        Me.btnEjecutar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEjecutar.Name = "btnEjecutar"
        Me.btnEjecutar.Size = New System.Drawing.Size(125, 28)
        Me.btnEjecutar.Text = "Ejecutar consulta"
        '
        'KryptonNavigator1
        '
        Me.KryptonNavigator1.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator1.Button.ContextButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonNavigator1.Name = "KryptonNavigator1"
        Me.KryptonNavigator1.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderBarCheckButtonGroup
        Me.KryptonNavigator1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.pSQL, Me.pResultado, Me.pMensajes})
        Me.KryptonNavigator1.SelectedIndex = 0
        Me.KryptonNavigator1.Size = New System.Drawing.Size(581, 218)
        Me.KryptonNavigator1.TabIndex = 0
        Me.KryptonNavigator1.Text = "KryptonNavigator1"
        '
        'pSQL
        '
        Me.pSQL.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pSQL.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnCopiar, Me.btnSaveSql})
        Me.pSQL.Controls.Add(Me.synSQL)
        Me.pSQL.Flags = 65534
        Me.pSQL.LastVisibleSet = true
        Me.pSQL.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pSQL.Name = "pSQL"
        Me.pSQL.Size = New System.Drawing.Size(579, 179)
        Me.pSQL.Text = "SQL"
        Me.pSQL.ToolTipTitle = "Page ToolTip"
        Me.pSQL.UniqueName = "70922E600CAA4658D7956D5BA0ACF31D"
        '
        'btnSaveSql
        '
        Me.btnSaveSql.Image = CType(resources.GetObject("btnSaveSql.Image"),System.Drawing.Image)
        Me.btnSaveSql.UniqueName = "92E58405C67E49E1D78A5198854179C8"
        '
        'synSQL
        '
        Me.synSQL.BackColor = System.Drawing.SystemColors.Window
        Me.synSQL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.synSQL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.synSQL.Font = New System.Drawing.Font("Courier New", 10!)
        Me.synSQL.Lexer = Me.LanguageParser1
        Me.synSQL.Location = New System.Drawing.Point(0, 0)
        Me.synSQL.Name = "synSQL"
        Me.synSQL.ReadOnly = true
        Me.synSQL.Size = New System.Drawing.Size(579, 179)
        Me.synSQL.TabIndex = 1
        Me.synSQL.Text = ""
        '
        'pResultado
        '
        Me.pResultado.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pResultado.Controls.Add(Me.dgResultado)
        Me.pResultado.Flags = 65534
        Me.pResultado.LastVisibleSet = true
        Me.pResultado.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pResultado.Name = "pResultado"
        Me.pResultado.Size = New System.Drawing.Size(579, 179)
        Me.pResultado.Text = "Resultado"
        Me.pResultado.ToolTipTitle = "Page ToolTip"
        Me.pResultado.UniqueName = "73C0430821994114FF833A3519BED803"
        '
        'dgResultado
        '
        Me.dgResultado.AllowUserToAddRows = false
        Me.dgResultado.AllowUserToDeleteRows = false
        Me.dgResultado.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgResultado.Location = New System.Drawing.Point(0, 0)
        Me.dgResultado.Name = "dgResultado"
        Me.dgResultado.ReadOnly = true
        Me.dgResultado.Size = New System.Drawing.Size(579, 179)
        Me.dgResultado.TabIndex = 1
        '
        'pMensajes
        '
        Me.pMensajes.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pMensajes.Controls.Add(Me.txtMensaje)
        Me.pMensajes.Flags = 65534
        Me.pMensajes.LastVisibleSet = true
        Me.pMensajes.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pMensajes.Name = "pMensajes"
        Me.pMensajes.Size = New System.Drawing.Size(579, 179)
        Me.pMensajes.Text = "Mensajes"
        Me.pMensajes.ToolTipTitle = "Page ToolTip"
        Me.pMensajes.UniqueName = "68AE02F2265F44E94A8D3FA6F71DF460"
        '
        'txtMensaje
        '
        Me.txtMensaje.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMensaje.Location = New System.Drawing.Point(0, 0)
        Me.txtMensaje.Multiline = true
        Me.txtMensaje.Name = "txtMensaje"
        Me.txtMensaje.ReadOnly = true
        Me.txtMensaje.Size = New System.Drawing.Size(579, 179)
        Me.txtMensaje.TabIndex = 1
        '
        'btnCopiar
        '
        Me.btnCopiar.Image = CType(resources.GetObject("btnCopiar.Image"),System.Drawing.Image)
        Me.btnCopiar.ToolTipBody = "Copiar al portapapeles"
        Me.btnCopiar.UniqueName = "D9F92013BE084CDB57BA0B7879D7627C"
        '
        'ucHojaEditorSql
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.KryptonSplitContainer1)
        Me.Controls.Add(Me.KryptonHeader1)
        Me.Name = "ucHojaEditorSql"
        Me.Size = New System.Drawing.Size(581, 545)
        CType(Me.KryptonSplitContainer1.Panel1,System.ComponentModel.ISupportInitialize).EndInit
        Me.KryptonSplitContainer1.Panel1.ResumeLayout(false)
        Me.KryptonSplitContainer1.Panel1.PerformLayout
        CType(Me.KryptonSplitContainer1.Panel2,System.ComponentModel.ISupportInitialize).EndInit
        Me.KryptonSplitContainer1.Panel2.ResumeLayout(false)
        CType(Me.KryptonSplitContainer1,System.ComponentModel.ISupportInitialize).EndInit
        Me.KryptonSplitContainer1.ResumeLayout(false)
        Me.StatusStrip1.ResumeLayout(false)
        Me.StatusStrip1.PerformLayout
        Me.ToolStrip1.ResumeLayout(false)
        Me.ToolStrip1.PerformLayout
        CType(Me.KryptonNavigator1,System.ComponentModel.ISupportInitialize).EndInit
        Me.KryptonNavigator1.ResumeLayout(false)
        CType(Me.pSQL,System.ComponentModel.ISupportInitialize).EndInit
        Me.pSQL.ResumeLayout(false)
        CType(Me.pResultado,System.ComponentModel.ISupportInitialize).EndInit
        Me.pResultado.ResumeLayout(false)
        CType(Me.dgResultado,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.pMensajes,System.ComponentModel.ISupportInitialize).EndInit
        Me.pMensajes.ResumeLayout(false)
        Me.pMensajes.PerformLayout
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents synBI As QWhale.Editor.SyntaxEdit
    Friend WithEvents LanguageParser1 As QWhale.Syntax.Schemes.LanguageParser
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnVerSQL As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnEjecutar As System.Windows.Forms.ToolStripButton
    Friend WithEvents synSQL As QWhale.Editor.SyntaxEdit
    Friend WithEvents dgResultado As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Private WithEvents KryptonHeader1 As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Private WithEvents KryptonSplitContainer1 As ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
    Private WithEvents KryptonNavigator1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Private WithEvents pSQL As ComponentFactory.Krypton.Navigator.KryptonPage
    Private WithEvents pResultado As ComponentFactory.Krypton.Navigator.KryptonPage
    Private WithEvents pMensajes As ComponentFactory.Krypton.Navigator.KryptonPage
    Private WithEvents txtMensaje As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btnAbrir As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnGuardar As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents mnuGuardarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGuardarComoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSaveSql As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents btnNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents txtFilename As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btnCopiar As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
End Class
End Namespace
