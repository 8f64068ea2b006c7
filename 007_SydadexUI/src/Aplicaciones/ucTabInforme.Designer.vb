Namespace Aplicaciones
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucTabInforme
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucTabInforme))
        Me.txtCatalogo = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnCatalogo = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.txtDescripcion = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.Label2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtNombre = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblNombre = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chkActualizarAuto = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkCongelado = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.icoWarningCongelado = New System.Windows.Forms.PictureBox()
        CType(Me.icoWarningCongelado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtCatalogo
        '
        resources.ApplyResources(Me.txtCatalogo, "txtCatalogo")
        Me.txtCatalogo.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnCatalogo})
        Me.txtCatalogo.Name = "txtCatalogo"
        Me.txtCatalogo.ReadOnly = True
        '
        'btnCatalogo
        '
        Me.btnCatalogo.Image = My.Resources.Resources.btnEdit
        Me.btnCatalogo.UniqueName = "A0ABE665D35048A38B9F861B3355070E"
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
        'chkActualizarAuto
        '
        resources.ApplyResources(Me.chkActualizarAuto, "chkActualizarAuto")
        Me.chkActualizarAuto.Name = "chkActualizarAuto"
        Me.chkActualizarAuto.Values.Text = resources.GetString("chkActualizarAuto.Values.Text")
        '
        'chkCongelado
        '
        resources.ApplyResources(Me.chkCongelado, "chkCongelado")
        Me.chkCongelado.Name = "chkCongelado"
        Me.chkCongelado.Values.Text = resources.GetString("chkBloqueo.Values.Text")
        '
        'icoWarningCongelado
        '
        resources.ApplyResources(Me.icoWarningCongelado, "icoWarningCongelado")
        Me.icoWarningCongelado.BackColor = System.Drawing.Color.Transparent
        Me.icoWarningCongelado.Name = "icoWarningCongelado"
        Me.icoWarningCongelado.TabStop = False
        '
        'ucTabInforme
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.icoWarningCongelado)
        Me.Controls.Add(Me.chkCongelado)
        Me.Controls.Add(Me.chkActualizarAuto)
        Me.Controls.Add(Me.txtCatalogo)
        Me.Controls.Add(Me.lblNombre)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtNombre)
        Me.Name = "ucTabInforme"
        CType(Me.icoWarningCongelado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtCatalogo As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtDescripcion As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtNombre As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblNombre As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkActualizarAuto As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents btnCatalogo As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents chkCongelado As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents icoWarningCongelado As PictureBox
End Class
End Namespace
