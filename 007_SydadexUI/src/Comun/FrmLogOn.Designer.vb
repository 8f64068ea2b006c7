Namespace Comun
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLogOn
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmLogOn))
        Me.txtPassword = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblPassword = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtUsuario = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblUsuario = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblServidor = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtCredenciales = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chkCredencialesActuales = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.txtServidor = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chkGuardar = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.SuspendLayout()
        '
        'txtPassword
        '
        resources.ApplyResources(Me.txtPassword, "txtPassword")
        Me.txtPassword.Name = "txtPassword"
        '
        'lblPassword
        '
        resources.ApplyResources(Me.lblPassword, "lblPassword")
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Values.Text = resources.GetString("lblPassword.Values.Text")
        '
        'txtUsuario
        '
        resources.ApplyResources(Me.txtUsuario, "txtUsuario")
        Me.txtUsuario.Name = "txtUsuario"
        '
        'lblUsuario
        '
        resources.ApplyResources(Me.lblUsuario, "lblUsuario")
        Me.lblUsuario.Name = "lblUsuario"
        Me.lblUsuario.Values.Text = resources.GetString("lblUsuario.Values.Text")
        '
        'lblServidor
        '
        resources.ApplyResources(Me.lblServidor, "lblServidor")
        Me.lblServidor.Name = "lblServidor"
        Me.lblServidor.Values.Text = resources.GetString("lblServidor.Values.Text")
        '
        'txtCredenciales
        '
        resources.ApplyResources(Me.txtCredenciales, "txtCredenciales")
        Me.txtCredenciales.Name = "txtCredenciales"
        Me.txtCredenciales.Values.Text = resources.GetString("txtCredenciales.Values.Text")
        '
        'chkCredencialesActuales
        '
        Me.chkCredencialesActuales.Checked = True
        Me.chkCredencialesActuales.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.chkCredencialesActuales, "chkCredencialesActuales")
        Me.chkCredencialesActuales.Name = "chkCredencialesActuales"
        Me.chkCredencialesActuales.Values.Text = resources.GetString("chkCredencialesActuales.Values.Text")
        '
        'txtServidor
        '
        resources.ApplyResources(Me.txtServidor, "txtServidor")
        Me.txtServidor.Name = "txtServidor"
        Me.txtServidor.Values.Text = resources.GetString("txtServidor.Values.Text")
        '
        'chkGuardar
        '
        Me.chkGuardar.Checked = True
        Me.chkGuardar.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.chkGuardar, "chkGuardar")
        Me.chkGuardar.Name = "chkGuardar"
        Me.chkGuardar.Values.Text = resources.GetString("chkGuardar.Values.Text")
        '
        'FrmLogon
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtCredenciales)
        Me.Controls.Add(Me.txtServidor)
        Me.Controls.Add(Me.lblServidor)
        Me.Controls.Add(Me.lblUsuario)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.txtUsuario)
        Me.Controls.Add(Me.chkGuardar)
        Me.Controls.Add(Me.chkCredencialesActuales)
        Me.Name = "FrmLogon"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtPassword As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblPassword As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblUsuario As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblServidor As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtCredenciales As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkCredencialesActuales As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents txtServidor As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkGuardar As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents txtUsuario As ComponentFactory.Krypton.Toolkit.KryptonTextBox

End Class
End Namespace
