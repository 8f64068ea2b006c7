Namespace Catalogos
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmParametro
    Inherits System.Windows.Forms.UserControl

    'UserControl invalida el método Dispose para limpiar la lista de componentes.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmParametro))
        Me.Label1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtNombre = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.Label2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cboTipo = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.Label3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtDescripcion = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtObjeto = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.Label6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnObjeto = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        CType(Me.cboTipo, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.Label2.Values.Text = resources.GetString("Label2.Values.Text")
        '
        'cboTipo
        '
        resources.ApplyResources(Me.cboTipo, "cboTipo")
        Me.cboTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipo.DropDownWidth = 90
        Me.cboTipo.FormattingEnabled = True
        Me.cboTipo.MinimumSize = New System.Drawing.Size(0, 24)
        Me.cboTipo.Name = "cboTipo"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.Label3.Values.Text = resources.GetString("Label3.Values.Text")
        '
        'txtDescripcion
        '
        resources.ApplyResources(Me.txtDescripcion, "txtDescripcion")
        Me.txtDescripcion.Name = "txtDescripcion"
        '
        'txtObjeto
        '
        Me.txtObjeto.AllowDrop = True
        resources.ApplyResources(Me.txtObjeto, "txtObjeto")
        Me.txtObjeto.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnObjeto})
        Me.txtObjeto.Name = "txtObjeto"
        Me.txtObjeto.ReadOnly = True
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        Me.Label6.Values.Text = resources.GetString("Label6.Values.Text")
        '
        'btnObjeto
        '
        Me.btnObjeto.Image = Global.Sydadex.UI.My.Resources.Resources.btnEdit
        Me.btnObjeto.UniqueName = "FAF2C04BBD084346BDA43DC7A5D33A67"
        '
        'FrmParametro
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtObjeto)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cboTipo)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.txtNombre)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Name = "FrmParametro"
        CType(Me.cboTipo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtNombre As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cboTipo As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents Label3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDescripcion As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtObjeto As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnObjeto As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
End Class
End Namespace
