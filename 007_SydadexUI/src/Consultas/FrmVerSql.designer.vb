Namespace Consultas
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmVerSql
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmVerSql))
        Me.TabControl1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.TabPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.listPasos = New ComponentFactory.Krypton.Toolkit.KryptonListBox
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.SynQuery = New QWhale.Editor.SyntaxEdit(Me.components)
        Me.LanguageParser1 = New QWhale.Syntax.Schemes.LanguageParser
        Me.Label3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtNombre = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.Label1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.TabResultado = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.dgResultado = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView
        Me.TabPageAcciones = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.TabLog = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.txtLog = New System.Windows.Forms.TextBox
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        CType(Me.TabPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.TabResultado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabResultado.SuspendLayout()
        CType(Me.dgResultado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabPageAcciones, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabLog.SuspendLayout()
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
        Me.TabControl1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.TabPage1, Me.TabResultado, Me.TabPageAcciones, Me.TabLog})
        Me.TabControl1.SelectedIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabPage1.Controls.Add(Me.SplitContainer1)
        Me.TabPage1.Controls.Add(Me.txtNombre)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Flags = 65534
        Me.TabPage1.LastVisibleSet = True
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UniqueName = "041718BEEBD443D4F3B1D0AAEB85EACD"
        '
        'SplitContainer1
        '
        resources.ApplyResources(Me.SplitContainer1, "SplitContainer1")
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.listPasos)
        Me.SplitContainer1.Panel1.Controls.Add(Me.KryptonLabel1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.KryptonGroup1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label3)
        '
        'listPasos
        '
        resources.ApplyResources(Me.listPasos, "listPasos")
        Me.listPasos.FormattingEnabled = True
        Me.listPasos.Name = "listPasos"
        '
        'KryptonLabel1
        '
        resources.ApplyResources(Me.KryptonLabel1, "KryptonLabel1")
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Values.Text = resources.GetString("KryptonLabel1.Values.Text")
        '
        'KryptonGroup1
        '
        resources.ApplyResources(Me.KryptonGroup1, "KryptonGroup1")
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.SynQuery)
        '
        'SynQuery
        '
        Me.SynQuery.BackColor = System.Drawing.SystemColors.Window
        Me.SynQuery.BorderColor = System.Drawing.Color.Red
        Me.SynQuery.BorderStyle = QWhale.Common.EditBorderStyle.Default
        Me.SynQuery.Braces.BracesOptions = QWhale.Editor.TextSource.BracesOptions.All
        Me.SynQuery.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.SynQuery, "SynQuery")
        Me.SynQuery.Gutter.Visible = False
        Me.SynQuery.Lexer = Me.LanguageParser1
        Me.SynQuery.Name = "SynQuery"
        Me.SynQuery.ReadOnly = True
        '
        'LanguageParser1
        '
        Me.LanguageParser1.DefaultState = 0
        Me.LanguageParser1.XmlScheme = resources.GetString("LanguageParser1.XmlScheme")
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.Label3.Values.Text = resources.GetString("Label3.Values.Text")
        '
        'txtNombre
        '
        resources.ApplyResources(Me.txtNombre, "txtNombre")
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.ReadOnly = True
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.Label1.Values.Text = resources.GetString("Label1.Values.Text")
        '
        'TabResultado
        '
        Me.TabResultado.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabResultado.Controls.Add(Me.dgResultado)
        Me.TabResultado.Flags = 65534
        Me.TabResultado.LastVisibleSet = True
        resources.ApplyResources(Me.TabResultado, "TabResultado")
        Me.TabResultado.Name = "TabResultado"
        Me.TabResultado.UniqueName = "C40332791F904DE8A59C47E2720F1A6F"
        '
        'dgResultado
        '
        Me.dgResultado.AllowUserToAddRows = False
        Me.dgResultado.AllowUserToDeleteRows = False
        resources.ApplyResources(Me.dgResultado, "dgResultado")
        Me.dgResultado.GridStyles.Style = ComponentFactory.Krypton.Toolkit.DataGridViewStyle.Mixed
        Me.dgResultado.GridStyles.StyleBackground = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet
        Me.dgResultado.Name = "dgResultado"
        Me.dgResultado.ReadOnly = True
        Me.dgResultado.RowHeadersVisible = False
        '
        'TabPageAcciones
        '
        Me.TabPageAcciones.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabPageAcciones.Flags = 65534
        Me.TabPageAcciones.LastVisibleSet = True
        resources.ApplyResources(Me.TabPageAcciones, "TabPageAcciones")
        Me.TabPageAcciones.Name = "TabPageAcciones"
        Me.TabPageAcciones.UniqueName = "40BCE45E6F484B733F981E8A20A04AA0"
        '
        'TabLog
        '
        Me.TabLog.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabLog.Controls.Add(Me.txtLog)
        Me.TabLog.Flags = 65534
        Me.TabLog.LastVisibleSet = True
        resources.ApplyResources(Me.TabLog, "TabLog")
        Me.TabLog.Name = "TabLog"
        Me.TabLog.UniqueName = "AEC713ED43E04573D2A0BB55B056EDE1"
        '
        'txtLog
        '
        resources.ApplyResources(Me.txtLog, "txtLog")
        Me.txtLog.Name = "txtLog"
        Me.txtLog.ReadOnly = True
        '
        'FrmTareaQuery
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabControl1)
        Me.MinimumSize = New System.Drawing.Size(442, 272)
        Me.Name = "FrmTareaQuery"
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        CType(Me.TabPage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.TabResultado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabResultado.ResumeLayout(False)
        CType(Me.dgResultado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabPageAcciones, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabLog.ResumeLayout(False)
        Me.TabLog.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents TabPage1 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents TabResultado As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents txtNombre As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents listPasos As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Friend WithEvents TabPageAcciones As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents SynQuery As QWhale.Editor.SyntaxEdit
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents LanguageParser1 As QWhale.Syntax.Schemes.LanguageParser
    Friend WithEvents TabLog As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents txtLog As System.Windows.Forms.TextBox
    Friend WithEvents dgResultado As ComponentFactory.Krypton.Toolkit.KryptonDataGridView

End Class
End Namespace
