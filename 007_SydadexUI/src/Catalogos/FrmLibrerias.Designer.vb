Namespace Catalogos
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLibreria
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmLibreria))
        Me.txtNombre = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnSeleccionar = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.Label1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblTmno = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtParam1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtParam2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtParam3 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.pUsuarioInactivo = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.icoWarning = New System.Windows.Forms.PictureBox()
        Me.KryptonWrapLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        CType(Me.pUsuarioInactivo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pUsuarioInactivo.SuspendLayout()
        CType(Me.icoWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtNombre
        '
        resources.ApplyResources(Me.txtNombre, "txtNombre")
        Me.txtNombre.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnSeleccionar})
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.ReadOnly = True
        '
        'btnSeleccionar
        '
        resources.ApplyResources(Me.btnSeleccionar, "btnSeleccionar")
        Me.btnSeleccionar.UniqueName = "C30EFD7FD6CF4B00A48CADE1D60DAAE7"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.Label1.Values.Text = resources.GetString("Label1.Values.Text")
        '
        'lblTmno
        '
        resources.ApplyResources(Me.lblTmno, "lblTmno")
        Me.lblTmno.Name = "lblTmno"
        Me.lblTmno.Values.Text = resources.GetString("lblTmno.Values.Text")
        '
        'KryptonLabel1
        '
        resources.ApplyResources(Me.KryptonLabel1, "KryptonLabel1")
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Values.Text = resources.GetString("KryptonLabel1.Values.Text")
        '
        'KryptonLabel2
        '
        resources.ApplyResources(Me.KryptonLabel2, "KryptonLabel2")
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Values.Text = resources.GetString("KryptonLabel2.Values.Text")
        '
        'KryptonLabel3
        '
        resources.ApplyResources(Me.KryptonLabel3, "KryptonLabel3")
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Values.Text = resources.GetString("KryptonLabel3.Values.Text")
        '
        'txtParam1
        '
        resources.ApplyResources(Me.txtParam1, "txtParam1")
        Me.txtParam1.Name = "txtParam1"
        '
        'txtParam2
        '
        resources.ApplyResources(Me.txtParam2, "txtParam2")
        Me.txtParam2.Name = "txtParam2"
        '
        'txtParam3
        '
        resources.ApplyResources(Me.txtParam3, "txtParam3")
        Me.txtParam3.Name = "txtParam3"
        '
        'pUsuarioInactivo
        '
        resources.ApplyResources(Me.pUsuarioInactivo, "pUsuarioInactivo")
        Me.pUsuarioInactivo.Controls.Add(Me.icoWarning)
        Me.pUsuarioInactivo.Controls.Add(Me.KryptonWrapLabel8)
        Me.pUsuarioInactivo.Name = "pUsuarioInactivo"
        Me.pUsuarioInactivo.StateCommon.Color1 = System.Drawing.Color.Transparent
        '
        'icoWarning
        '
        Me.icoWarning.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.icoWarning, "icoWarning")
        Me.icoWarning.Name = "icoWarning"
        Me.icoWarning.TabStop = False
        '
        'KryptonWrapLabel8
        '
        resources.ApplyResources(Me.KryptonWrapLabel8, "KryptonWrapLabel8")
        Me.KryptonWrapLabel8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.KryptonWrapLabel8.Name = "KryptonWrapLabel8"
        '
        'FrmLibreria
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.pUsuarioInactivo)
        Me.Controls.Add(Me.lblTmno)
        Me.Controls.Add(Me.txtParam3)
        Me.Controls.Add(Me.txtParam2)
        Me.Controls.Add(Me.txtParam1)
        Me.Controls.Add(Me.txtNombre)
        Me.Controls.Add(Me.KryptonLabel3)
        Me.Controls.Add(Me.KryptonLabel2)
        Me.Controls.Add(Me.KryptonLabel1)
        Me.Controls.Add(Me.Label1)
        Me.Name = "FrmLibreria"
        CType(Me.pUsuarioInactivo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pUsuarioInactivo.ResumeLayout(False)
        CType(Me.icoWarning, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtNombre As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTmno As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnSeleccionar As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtParam1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtParam2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtParam3 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents pUsuarioInactivo As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents icoWarning As PictureBox
    Private WithEvents KryptonWrapLabel8 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
End Class
End Namespace
