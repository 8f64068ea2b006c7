Namespace Aplicaciones
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTabAplicacion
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTabAplicacion))
        Me.txtCatalogo = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.Label4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtDescripcion = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.Label2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtNombre = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblNombre = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnCatalogo = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.SuspendLayout()
        '
        'txtCatalogo
        '
        resources.ApplyResources(Me.txtCatalogo, "txtCatalogo")
        Me.txtCatalogo.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnCatalogo})
        Me.txtCatalogo.Name = "txtCatalogo"
        Me.txtCatalogo.ReadOnly = True
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.Label4.Values.Text = resources.GetString("Label4.Values.Text")
        '
        'txtDescripcion
        '
        Me.txtDescripcion.AcceptsReturn = True
        resources.ApplyResources(Me.txtDescripcion, "txtDescripcion")
        Me.txtDescripcion.Name = "txtDescripcion"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.Label2.Values.Text = resources.GetString("Label2.Values.Text")
        '
        'txtNombre
        '
        resources.ApplyResources(Me.txtNombre, "txtNombre")
        Me.txtNombre.MinimumSize = New System.Drawing.Size(0, 24)
        Me.txtNombre.Name = "txtNombre"
        '
        'lblNombre
        '
        resources.ApplyResources(Me.lblNombre, "lblNombre")
        Me.lblNombre.Name = "lblNombre"
        Me.lblNombre.Values.Text = resources.GetString("lblNombre.Values.Text")
        '
        'btnCatalogo
        '
        Me.btnCatalogo.Image = My.Resources.Resources.btnEdit
        Me.btnCatalogo.UniqueName = "48933B163D444A1618B91A204D191299"
        '
        'FrmTabAplicacion
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.txtCatalogo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtNombre)
        Me.Controls.Add(Me.lblNombre)
        Me.Name = "FrmTabAplicacion"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtCatalogo As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDescripcion As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtNombre As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblNombre As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnCatalogo As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
End Class
End Namespace
