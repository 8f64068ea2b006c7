Namespace Consultas
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmOrdenacionConsulta
    Inherits System.Windows.Forms.UserControl

    'form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmOrdenacionConsulta))
        Me.GroupBox1 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.RadioASC = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.RadioDESC = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.lblNombre = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtElementoSeleccionado = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnObjeto = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        CType(Me.GroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.Panel.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        '
        'GroupBox1.Panel
        '
        Me.GroupBox1.Panel.Controls.Add(Me.RadioASC)
        Me.GroupBox1.Panel.Controls.Add(Me.RadioDESC)
        Me.GroupBox1.Values.Heading = resources.GetString("GroupBox1.Values.Heading")
        '
        'RadioASC
        '
        resources.ApplyResources(Me.RadioASC, "RadioASC")
        Me.RadioASC.Name = "RadioASC"
        Me.RadioASC.Values.Text = resources.GetString("RadioASC.Values.Text")
        '
        'RadioDESC
        '
        resources.ApplyResources(Me.RadioDESC, "RadioDESC")
        Me.RadioDESC.Name = "RadioDESC"
        Me.RadioDESC.Values.Text = resources.GetString("RadioDESC.Values.Text")
        '
        'lblNombre
        '
        resources.ApplyResources(Me.lblNombre, "lblNombre")
        Me.lblNombre.Name = "lblNombre"
        Me.lblNombre.Values.Text = resources.GetString("lblNombre.Values.Text")
        '
        'txtElementoSeleccionado
        '
        Me.txtElementoSeleccionado.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnObjeto})
        resources.ApplyResources(Me.txtElementoSeleccionado, "txtElementoSeleccionado")
        Me.txtElementoSeleccionado.Name = "txtElementoSeleccionado"
        Me.txtElementoSeleccionado.ReadOnly = True
        '
        'btnObjeto
        '
        Me.btnObjeto.Image = My.Resources.Resources.btnEdit
        Me.btnObjeto.UniqueName = "3C544928A6FF454D9792A1A4FEFBCF00"
        '
        'FrmOrdenacionConsulta
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtElementoSeleccionado)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblNombre)
        Me.MinimumSize = New System.Drawing.Size(296, 158)
        Me.Name = "FrmOrdenacionConsulta"
        Me.GroupBox1.Panel.ResumeLayout(False)
        Me.GroupBox1.Panel.PerformLayout()
        CType(Me.GroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents RadioASC As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents RadioDESC As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents lblNombre As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtElementoSeleccionado As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btnObjeto As ComponentFactory.Krypton.Toolkit.ButtonSpecAny

End Class
End Namespace
