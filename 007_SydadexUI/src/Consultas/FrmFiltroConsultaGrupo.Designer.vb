Namespace Consultas
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFiltroConsultaGrupo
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


    Friend WithEvents txtNombre As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblNombre As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents checkAutonombre As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents GroupBox1 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents RadioAND As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents CheckArrastrar As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents RadioOR As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmFiltroConsultaGrupo))
        Me.lblNombre = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtNombre = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.checkAutonombre = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.GroupBox1 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.RadioAND = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.RadioOR = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.CheckArrastrar = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        CType(Me.GroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.Panel.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblNombre
        '
        resources.ApplyResources(Me.lblNombre, "lblNombre")
        Me.lblNombre.Name = "lblNombre"
        Me.lblNombre.Values.Text = resources.GetString("lblNombre.Values.Text")
        '
        'txtNombre
        '
        resources.ApplyResources(Me.txtNombre, "txtNombre")
        Me.txtNombre.Name = "txtNombre"
        '
        'checkAutonombre
        '
        resources.ApplyResources(Me.checkAutonombre, "checkAutonombre")
        Me.checkAutonombre.Name = "checkAutonombre"
        Me.checkAutonombre.Values.Text = resources.GetString("checkAutonombre.Values.Text")
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        '
        'GroupBox1.Panel
        '
        Me.GroupBox1.Panel.Controls.Add(Me.RadioAND)
        Me.GroupBox1.Panel.Controls.Add(Me.RadioOR)
        Me.GroupBox1.Values.Heading = resources.GetString("GroupBox1.Values.Heading")
        '
        'RadioAND
        '
        resources.ApplyResources(Me.RadioAND, "RadioAND")
        Me.RadioAND.Name = "RadioAND"
        Me.RadioAND.Values.Text = resources.GetString("RadioAND.Values.Text")
        '
        'RadioOR
        '
        resources.ApplyResources(Me.RadioOR, "RadioOR")
        Me.RadioOR.Name = "RadioOR"
        Me.RadioOR.Values.Text = resources.GetString("RadioOR.Values.Text")
        '
        'CheckArrastrar
        '
        resources.ApplyResources(Me.CheckArrastrar, "CheckArrastrar")
        Me.CheckArrastrar.Name = "CheckArrastrar"
        Me.CheckArrastrar.Values.Text = resources.GetString("CheckArrastrar.Values.Text")
        '
        'FrmFiltroConsultaGrupo
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.CheckArrastrar)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.checkAutonombre)
        Me.Controls.Add(Me.txtNombre)
        Me.Controls.Add(Me.lblNombre)
        Me.MinimumSize = New System.Drawing.Size(360, 232)
        Me.Name = "FrmFiltroConsultaGrupo"
        Me.GroupBox1.Panel.ResumeLayout(False)
        Me.GroupBox1.Panel.PerformLayout()
        CType(Me.GroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
