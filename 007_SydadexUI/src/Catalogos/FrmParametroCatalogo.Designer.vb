Namespace Catalogos
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmParametroCatalogo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmParametroCatalogo))
        Me.Label1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtNombre = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtObjeto = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.Label2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chkLOV = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cboSeleccionSimple = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.cboSeleccionDos = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.cboSeleccionMultiple = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.GroupBox1 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.txtNombre2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblNombre2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnObjeto = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        CType(Me.GroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.Panel.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.Label1.Values.Text = resources.GetString("Label1.Values.Text")
        '
        'txtNombre
        '
        resources.ApplyResources(Me.txtNombre, "txtNombre")
        Me.txtNombre.MinimumSize = New System.Drawing.Size(0, 24)
        Me.txtNombre.Name = "txtNombre"
        '
        'txtObjeto
        '
        resources.ApplyResources(Me.txtObjeto, "txtObjeto")
        Me.txtObjeto.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnObjeto})
        Me.txtObjeto.Name = "txtObjeto"
        Me.txtObjeto.ReadOnly = True
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.Label2.Values.Text = resources.GetString("Label2.Values.Text")
        '
        'chkLOV
        '
        resources.ApplyResources(Me.chkLOV, "chkLOV")
        Me.chkLOV.Name = "chkLOV"
        Me.chkLOV.Values.Text = resources.GetString("chkLOV.Values.Text")
        '
        'cboSeleccionSimple
        '
        resources.ApplyResources(Me.cboSeleccionSimple, "cboSeleccionSimple")
        Me.cboSeleccionSimple.Name = "cboSeleccionSimple"
        Me.cboSeleccionSimple.Values.Text = resources.GetString("cboSeleccionSimple.Values.Text")
        '
        'cboSeleccionDos
        '
        resources.ApplyResources(Me.cboSeleccionDos, "cboSeleccionDos")
        Me.cboSeleccionDos.Name = "cboSeleccionDos"
        Me.cboSeleccionDos.Values.Text = resources.GetString("cboSeleccionDos.Values.Text")
        '
        'cboSeleccionMultiple
        '
        resources.ApplyResources(Me.cboSeleccionMultiple, "cboSeleccionMultiple")
        Me.cboSeleccionMultiple.Name = "cboSeleccionMultiple"
        Me.cboSeleccionMultiple.Values.Text = resources.GetString("cboSeleccionMultiple.Values.Text")
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        '
        'GroupBox1.Panel
        '
        Me.GroupBox1.Panel.Controls.Add(Me.cboSeleccionDos)
        Me.GroupBox1.Panel.Controls.Add(Me.cboSeleccionMultiple)
        Me.GroupBox1.Panel.Controls.Add(Me.cboSeleccionSimple)
        Me.GroupBox1.Panel.Controls.Add(Me.txtNombre2)
        Me.GroupBox1.Panel.Controls.Add(Me.lblNombre2)
        Me.GroupBox1.Values.Heading = resources.GetString("GroupBox1.Values.Heading")
        '
        'txtNombre2
        '
        resources.ApplyResources(Me.txtNombre2, "txtNombre2")
        Me.txtNombre2.Name = "txtNombre2"
        '
        'lblNombre2
        '
        resources.ApplyResources(Me.lblNombre2, "lblNombre2")
        Me.lblNombre2.Name = "lblNombre2"
        Me.lblNombre2.Values.Text = resources.GetString("lblNombre2.Values.Text")
        '
        'btnObjeto
        '
        Me.btnObjeto.Image = Global.Sydadex.UI.My.Resources.Resources.btnEdit
        Me.btnObjeto.UniqueName = "69BCE7A6C9474A4217852DC99C9F20AD"
        '
        'FrmParametroCatalogo
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.chkLOV)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtObjeto)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtNombre)
        Me.Name = "FrmParametroCatalogo"
        Me.GroupBox1.Panel.ResumeLayout(False)
        Me.GroupBox1.Panel.PerformLayout()
        CType(Me.GroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtNombre As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtObjeto As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkLOV As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cboSeleccionSimple As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents cboSeleccionDos As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents cboSeleccionMultiple As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents GroupBox1 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents txtNombre2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblNombre2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnObjeto As ComponentFactory.Krypton.Toolkit.ButtonSpecAny

End Class
End Namespace
