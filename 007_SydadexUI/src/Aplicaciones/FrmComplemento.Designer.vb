Namespace Aplicaciones
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmComplemento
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmComplemento))
        Me.txtLibreria = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtNombre = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblNombre = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnLogoPredeterminado = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cboMetodos = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.btnSeleccionar = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnProbar = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.GroupBox2 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.picIcono = New System.Windows.Forms.PictureBox()
        Me.btnLibreria = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        CType(Me.cboMetodos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.Panel.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.picIcono, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtLibreria
        '
        Me.txtLibreria.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnLibreria})
        resources.ApplyResources(Me.txtLibreria, "txtLibreria")
        Me.txtLibreria.Name = "txtLibreria"
        Me.txtLibreria.ReadOnly = True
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
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.Label4.Values.Text = resources.GetString("Label4.Values.Text")
        '
        'KryptonLabel1
        '
        resources.ApplyResources(Me.KryptonLabel1, "KryptonLabel1")
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Values.Text = resources.GetString("KryptonLabel1.Values.Text")
        '
        'btnLogoPredeterminado
        '
        resources.ApplyResources(Me.btnLogoPredeterminado, "btnLogoPredeterminado")
        Me.btnLogoPredeterminado.Name = "btnLogoPredeterminado"
        Me.btnLogoPredeterminado.Values.Text = resources.GetString("btnLogoPredeterminado.Values.Text")
        '
        'cboMetodos
        '
        Me.cboMetodos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMetodos.DropDownWidth = 206
        Me.cboMetodos.FormattingEnabled = True
        resources.ApplyResources(Me.cboMetodos, "cboMetodos")
        Me.cboMetodos.MinimumSize = New System.Drawing.Size(0, 24)
        Me.cboMetodos.Name = "cboMetodos"
        '
        'btnSeleccionar
        '
        resources.ApplyResources(Me.btnSeleccionar, "btnSeleccionar")
        Me.btnSeleccionar.Name = "btnSeleccionar"
        Me.btnSeleccionar.Values.Text = resources.GetString("btnSeleccionar.Values.Text")
        '
        'btnProbar
        '
        resources.ApplyResources(Me.btnProbar, "btnProbar")
        Me.btnProbar.Name = "btnProbar"
        Me.btnProbar.Values.Text = resources.GetString("btnProbar.Values.Text")
        '
        'GroupBox2
        '
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        '
        'GroupBox2.Panel
        '
        Me.GroupBox2.Panel.Controls.Add(Me.picIcono)
        Me.GroupBox2.Panel.Controls.Add(Me.btnSeleccionar)
        Me.GroupBox2.Panel.Controls.Add(Me.btnLogoPredeterminado)
        Me.GroupBox2.Values.Heading = resources.GetString("GroupBox2.Values.Heading")
        '
        'picIcono
        '
        Me.picIcono.BackColor = System.Drawing.Color.White
        Me.picIcono.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.picIcono, "picIcono")
        Me.picIcono.Name = "picIcono"
        Me.picIcono.TabStop = False
        '
        'btnLibreria
        '
        Me.btnLibreria.Image = Global.Sydadex.UI.My.Resources.Resources.btnEdit
        Me.btnLibreria.UniqueName = "3127C93E0893438ED8BF36026758E6DB"
        '
        'FrmComplemento
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnProbar)
        Me.Controls.Add(Me.cboMetodos)
        Me.Controls.Add(Me.txtLibreria)
        Me.Controls.Add(Me.KryptonLabel1)
        Me.Controls.Add(Me.lblNombre)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtNombre)
        Me.Name = "FrmComplemento"
        CType(Me.cboMetodos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.Panel.ResumeLayout(False)
        CType(Me.GroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.picIcono, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtLibreria As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtNombre As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblNombre As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnLogoPredeterminado As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcono As System.Windows.Forms.PictureBox
    Friend WithEvents cboMetodos As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents btnSeleccionar As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnProbar As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnLibreria As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents GroupBox2 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
End Class
End Namespace
