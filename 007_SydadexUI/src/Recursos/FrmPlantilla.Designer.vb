Namespace Recursos
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPlantilla
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ' NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    ' Se puede modificar usando el Diseñador de Windows Forms.  
    ' No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPlantilla))
        Me.txtNombre = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblNombre = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.PanelDemo = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.cbDemo = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.Label1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cboTipo = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.PanelDemo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDemo.SuspendLayout()
        CType(Me.cbDemo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTipo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtNombre
        '
        resources.ApplyResources(Me.txtNombre, "txtNombre")
        Me.txtNombre.Name = "txtNombre"
        '
        'lblNombre
        '
        resources.ApplyResources(Me.lblNombre, "lblNombre")
        Me.lblNombre.Name = "lblNombre"
        Me.lblNombre.Values.Text = resources.GetString("lblNombre.Values.Text")
        '
        'SplitContainer1
        '
        resources.ApplyResources(Me.SplitContainer1, "SplitContainer1")
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanelDemo)
        '
        'PanelDemo
        '
        Me.PanelDemo.Controls.Add(Me.cbDemo)
        resources.ApplyResources(Me.PanelDemo, "PanelDemo")
        Me.PanelDemo.Name = "PanelDemo"
        '
        'cbDemo
        '
        resources.ApplyResources(Me.cbDemo, "cbDemo")
        Me.cbDemo.BackColor = System.Drawing.SystemColors.Menu
        Me.cbDemo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDemo.DropDownWidth = 212
        Me.cbDemo.FormattingEnabled = True
        Me.cbDemo.Items.AddRange(New Object() {resources.GetString("cbDemo.Items"), resources.GetString("cbDemo.Items1"), resources.GetString("cbDemo.Items2"), resources.GetString("cbDemo.Items3"), resources.GetString("cbDemo.Items4"), resources.GetString("cbDemo.Items5"), resources.GetString("cbDemo.Items6")})
        Me.cbDemo.Name = "cbDemo"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.Label1.Values.Text = resources.GetString("Label1.Values.Text")
        '
        'cboTipo
        '
        resources.ApplyResources(Me.cboTipo, "cboTipo")
        Me.cboTipo.DropDownWidth = 177
        Me.cboTipo.FormattingEnabled = True
        Me.cboTipo.Name = "cboTipo"
        '
        'FrmPlantilla
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.cboTipo)
        Me.Controls.Add(Me.txtNombre)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblNombre)
        Me.Name = "FrmPlantilla"
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.PanelDemo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDemo.ResumeLayout(False)
        CType(Me.cbDemo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTipo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtNombre As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblNombre As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Label1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cboTipo As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents PanelDemo As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents cbDemo As ComponentFactory.Krypton.Toolkit.KryptonComboBox


End Class
End Namespace
