Namespace Consultas
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFiltros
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmFiltros))
        Me.grpPostconsulta = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.KryptonWrapLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.chkPostConsulta = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.btnFormula = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtFormula = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.panelFiltros = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        CType(Me.grpPostconsulta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPostconsulta.Panel.SuspendLayout()
        Me.grpPostconsulta.SuspendLayout()
        CType(Me.panelFiltros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelFiltros.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpPostconsulta
        '
        resources.ApplyResources(Me.grpPostconsulta, "grpPostconsulta")
        Me.grpPostconsulta.Name = "grpPostconsulta"
        '
        'grpPostconsulta.Panel
        '
        Me.grpPostconsulta.Panel.Controls.Add(Me.KryptonWrapLabel1)
        Me.grpPostconsulta.Panel.Controls.Add(Me.chkPostConsulta)
        Me.grpPostconsulta.Panel.Controls.Add(Me.btnFormula)
        Me.grpPostconsulta.Panel.Controls.Add(Me.txtFormula)
        Me.grpPostconsulta.Values.Heading = resources.GetString("grpPostconsulta.Values.Heading")
        '
        'KryptonWrapLabel1
        '
        resources.ApplyResources(Me.KryptonWrapLabel1, "KryptonWrapLabel1")
        Me.KryptonWrapLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.KryptonWrapLabel1.Name = "KryptonWrapLabel1"
        '
        'chkPostConsulta
        '
        resources.ApplyResources(Me.chkPostConsulta, "chkPostConsulta")
        Me.chkPostConsulta.Name = "chkPostConsulta"
        Me.chkPostConsulta.Values.Text = resources.GetString("chkPostConsulta.Values.Text")
        '
        'btnFormula
        '
        resources.ApplyResources(Me.btnFormula, "btnFormula")
        Me.btnFormula.Name = "btnFormula"
        Me.btnFormula.Values.Text = resources.GetString("btnFormula.Values.Text")
        '
        'txtFormula
        '
        resources.ApplyResources(Me.txtFormula, "txtFormula")
        Me.txtFormula.Name = "txtFormula"
        '
        'panelFiltros
        '
        resources.ApplyResources(Me.panelFiltros, "panelFiltros")
        Me.panelFiltros.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.DockActive
        Me.panelFiltros.HeaderVisibleSecondary = False
        Me.panelFiltros.Name = "panelFiltros"
        Me.panelFiltros.ValuesPrimary.Heading = resources.GetString("panelFiltros.ValuesPrimary.Heading")
        Me.panelFiltros.ValuesPrimary.Image = CType(resources.GetObject("panelFiltros.ValuesPrimary.Image"), System.Drawing.Image)
        '
        'FrmFiltros
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.panelFiltros)
        Me.Controls.Add(Me.grpPostconsulta)
        Me.Name = "FrmFiltros"
        Me.grpPostconsulta.Panel.ResumeLayout(False)
        Me.grpPostconsulta.Panel.PerformLayout()
        CType(Me.grpPostconsulta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPostconsulta.ResumeLayout(False)
        CType(Me.panelFiltros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelFiltros.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpPostconsulta As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents chkPostConsulta As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents btnFormula As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtFormula As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonWrapLabel1 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Private WithEvents panelFiltros As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
End Class
End Namespace
