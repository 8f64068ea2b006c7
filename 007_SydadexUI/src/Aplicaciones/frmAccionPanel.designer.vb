Namespace Aplicaciones
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAccionPanel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAccionPanel))
        Me.txtAccion = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtCatalogoAccion = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.Label6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.gbParametros = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.GroupBox2 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.RadioPostaccion = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.RadioAccion = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.RadioPreaccion = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.btnAccion = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.btnCatalogo = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        CType(Me.gbParametros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbParametros.SuspendLayout()
        CType(Me.GroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.Panel.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtAccion
        '
        Me.txtAccion.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnAccion})
        resources.ApplyResources(Me.txtAccion, "txtAccion")
        Me.txtAccion.Name = "txtAccion"
        Me.txtAccion.ReadOnly = True
        '
        'txtCatalogoAccion
        '
        Me.txtCatalogoAccion.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnCatalogo})
        resources.ApplyResources(Me.txtCatalogoAccion, "txtCatalogoAccion")
        Me.txtCatalogoAccion.Name = "txtCatalogoAccion"
        Me.txtCatalogoAccion.ReadOnly = True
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
        Me.Label7.Values.Text = resources.GetString("Label7.Values.Text")
        '
        'gbParametros
        '
        resources.ApplyResources(Me.gbParametros, "gbParametros")
        Me.gbParametros.Name = "gbParametros"
        Me.gbParametros.Values.Heading = resources.GetString("gbParametros.Values.Heading")
        '
        'GroupBox2
        '
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        '
        'GroupBox2.Panel
        '
        Me.GroupBox2.Panel.Controls.Add(Me.RadioPostaccion)
        Me.GroupBox2.Panel.Controls.Add(Me.RadioAccion)
        Me.GroupBox2.Panel.Controls.Add(Me.RadioPreaccion)
        Me.GroupBox2.Values.Heading = resources.GetString("GroupBox2.Values.Heading")
        '
        'RadioPostaccion
        '
        resources.ApplyResources(Me.RadioPostaccion, "RadioPostaccion")
        Me.RadioPostaccion.Name = "RadioPostaccion"
        Me.RadioPostaccion.Values.Text = resources.GetString("RadioPostaccion.Values.Text")
        '
        'RadioAccion
        '
        resources.ApplyResources(Me.RadioAccion, "RadioAccion")
        Me.RadioAccion.Name = "RadioAccion"
        Me.RadioAccion.Values.Text = resources.GetString("RadioAccion.Values.Text")
        '
        'RadioPreaccion
        '
        resources.ApplyResources(Me.RadioPreaccion, "RadioPreaccion")
        Me.RadioPreaccion.Name = "RadioPreaccion"
        Me.RadioPreaccion.Values.Text = resources.GetString("RadioPreaccion.Values.Text")
        '
        'btnAccion
        '
        Me.btnAccion.Image = Global.Sydadex.UI.My.Resources.Resources.btnEdit
        Me.btnAccion.UniqueName = "2F8A9FDCA80F4CA0C6B030D83650FDD8"
        '
        'btnCatalogo
        '
        Me.btnCatalogo.Image = Global.Sydadex.UI.My.Resources.Resources.btnEdit
        Me.btnCatalogo.UniqueName = "E0D5FEC0650B472E78A41E39AFD00371"
        '
        'FrmAccionPanel
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.gbParametros)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtAccion)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtCatalogoAccion)
        Me.Name = "FrmAccionPanel"
        CType(Me.gbParametros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbParametros.ResumeLayout(False)
        Me.GroupBox2.Panel.ResumeLayout(False)
        Me.GroupBox2.Panel.PerformLayout()
        CType(Me.GroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtAccion As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtCatalogoAccion As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents gbParametros As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents GroupBox2 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents RadioPostaccion As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents RadioAccion As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents RadioPreaccion As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents btnCatalogo As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents btnAccion As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
End Class
End Namespace
