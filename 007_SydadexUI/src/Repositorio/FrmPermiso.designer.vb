Namespace Repositorio
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPermiso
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPermiso))
        Me.Label1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtUsuario = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnUsuario = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.txtComentario = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.Label2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GroupBox1 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.RadioSinAcceso = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.RadioSoloLectura = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.RadioControlTotal = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        CType(Me.GroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBox1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'txtUsuario
        '
        resources.ApplyResources(Me.txtUsuario, "txtUsuario")
        Me.txtUsuario.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnUsuario})
        Me.txtUsuario.Name = "txtUsuario"
        Me.txtUsuario.ReadOnly = True
        '
        'btnUsuario
        '
        Me.btnUsuario.Image = My.Resources.Resources.btnEdit
        Me.btnUsuario.UniqueName = "65BD8B6A3E68453570BDF87385AB524D"
        '
        'txtComentario
        '
        resources.ApplyResources(Me.txtComentario, "txtComentario")
        Me.txtComentario.Name = "txtComentario"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.Label2.Values.Text = resources.GetString("Label2.Values.Text")
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        '
        'GroupBox1.Panel
        '
        Me.GroupBox1.Panel.Controls.Add(Me.RadioSinAcceso)
        Me.GroupBox1.Panel.Controls.Add(Me.RadioSoloLectura)
        Me.GroupBox1.Panel.Controls.Add(Me.RadioControlTotal)
        Me.GroupBox1.Values.Heading = resources.GetString("GroupBox1.Values.Heading")
        '
        'RadioSinAcceso
        '
        resources.ApplyResources(Me.RadioSinAcceso, "RadioSinAcceso")
        Me.RadioSinAcceso.Name = "RadioSinAcceso"
        Me.RadioSinAcceso.Values.Text = resources.GetString("RadioSinAcceso.Values.Text")
        '
        'RadioSoloLectura
        '
        resources.ApplyResources(Me.RadioSoloLectura, "RadioSoloLectura")
        Me.RadioSoloLectura.Name = "RadioSoloLectura"
        Me.RadioSoloLectura.Values.Text = resources.GetString("RadioSoloLectura.Values.Text")
        '
        'RadioControlTotal
        '
        resources.ApplyResources(Me.RadioControlTotal, "RadioControlTotal")
        Me.RadioControlTotal.Name = "RadioControlTotal"
        Me.RadioControlTotal.Values.Text = resources.GetString("RadioControlTotal.Values.Text")
        '
        'FrmPermiso
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtComentario)
        Me.Controls.Add(Me.txtUsuario)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "FrmPermiso"
        CType(Me.GroupBox1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.Panel.ResumeLayout(False)
        Me.GroupBox1.Panel.PerformLayout()
        CType(Me.GroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtUsuario As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtComentario As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GroupBox1 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents RadioSoloLectura As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents RadioControlTotal As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents btnUsuario As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents RadioSinAcceso As ComponentFactory.Krypton.Toolkit.KryptonRadioButton

End Class
End Namespace
