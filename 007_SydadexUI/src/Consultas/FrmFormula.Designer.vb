Namespace Consultas
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFormula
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmFormula))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.txtFormula = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnTest = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.PanelConsulta = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.Label1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.PanelGrupos = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.PanelFunciones = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.Label2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.PanelConsulta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelGrupos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelFunciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        resources.ApplyResources(Me.SplitContainer1, "SplitContainer1")
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtFormula)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnTest)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.TabStop = False
        '
        'txtFormula
        '
        Me.txtFormula.AcceptsReturn = True
        resources.ApplyResources(Me.txtFormula, "txtFormula")
        Me.txtFormula.Name = "txtFormula"
        '
        'btnTest
        '
        resources.ApplyResources(Me.btnTest, "btnTest")
        Me.btnTest.Name = "btnTest"
        Me.btnTest.Values.Text = resources.GetString("btnTest.Values.Text")
        '
        'SplitContainer2
        '
        resources.ApplyResources(Me.SplitContainer2, "SplitContainer2")
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer2.Panel1.Controls.Add(Me.PanelConsulta)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label1)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer2.Panel2.Controls.Add(Me.PanelGrupos)
        Me.SplitContainer2.Panel2.Controls.Add(Me.PanelFunciones)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label2)
        Me.SplitContainer2.TabStop = False
        '
        'PanelConsulta
        '
        resources.ApplyResources(Me.PanelConsulta, "PanelConsulta")
        Me.PanelConsulta.Name = "PanelConsulta"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.Label1.Values.Text = resources.GetString("Label1.Values.Text")
        '
        'PanelGrupos
        '
        resources.ApplyResources(Me.PanelGrupos, "PanelGrupos")
        Me.PanelGrupos.Name = "PanelGrupos"
        '
        'PanelFunciones
        '
        resources.ApplyResources(Me.PanelFunciones, "PanelFunciones")
        Me.PanelFunciones.Name = "PanelFunciones"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.Label2.Values.Text = resources.GetString("Label2.Values.Text")
        '
        'FrmFormula
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.SplitContainer1)
        Me.MinimumSize = New System.Drawing.Size(296, 150)
        Me.Name = "FrmFormula"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.PerformLayout()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.Panel2.PerformLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.PanelConsulta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelGrupos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelFunciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents txtFormula As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btnTest As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents PanelConsulta As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents Label1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PanelFunciones As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents Label2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PanelGrupos As ComponentFactory.Krypton.Toolkit.KryptonPanel
End Class
End Namespace
