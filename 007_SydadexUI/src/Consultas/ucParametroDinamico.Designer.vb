Namespace Consultas
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucParametroDinamico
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucParametroDinamico))
        Me.txtNombre = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtValores = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.chkActivo = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtNombre
        '
        resources.ApplyResources(Me.txtNombre, "txtNombre")
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Values.Text = resources.GetString("txtNombre.Values.Text")
        '
        'txtValores
        '
        resources.ApplyResources(Me.txtValores, "txtValores")
        Me.txtValores.BackColor = System.Drawing.SystemColors.Control
        Me.txtValores.Name = "txtValores"
        Me.txtValores.ReadOnly = True
        '
        'chkActivo
        '
        resources.ApplyResources(Me.chkActivo, "chkActivo")
        Me.chkActivo.Name = "chkActivo"
        Me.chkActivo.Values.Text = resources.GetString("chkActivo.Values.Text")
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'ucParametroDinamico
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.chkActivo)
        Me.Controls.Add(Me.txtValores)
        Me.Controls.Add(Me.txtNombre)
        Me.Name = "ucParametroDinamico"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtNombre As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtValores As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents chkActivo As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

End Class
End Namespace
