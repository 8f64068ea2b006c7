Namespace Excel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmVerConexion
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmVerConexion))
        Me.txtCatalogo = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnCatalogo = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.txtSolucion = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnSolucion = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblSolucion = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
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
        Me.btnCatalogo.Image = Global.Sydadex.UI.My.Resources.Resources.btnEdit
        Me.btnCatalogo.UniqueName = "AE7309CC097C42FC2CB7224E7EA2245F"
        '
        'txtSolucion
        '
        resources.ApplyResources(Me.txtSolucion, "txtSolucion")
        Me.txtSolucion.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnSolucion})
        Me.txtSolucion.Name = "txtSolucion"
        Me.txtSolucion.ReadOnly = True
        '
        'btnSolucion
        '
        Me.btnSolucion.Image = Global.Sydadex.UI.My.Resources.Resources.btnEdit
        Me.btnSolucion.UniqueName = "AE7309CC097C42FC2CB7224E7EA2245F"
        '
        'KryptonLabel1
        '
        resources.ApplyResources(Me.KryptonLabel1, "KryptonLabel1")
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Values.Text = resources.GetString("KryptonLabel1.Values.Text")
        '
        'lblSolucion
        '
        resources.ApplyResources(Me.lblSolucion, "lblSolucion")
        Me.lblSolucion.Name = "lblSolucion"
        Me.lblSolucion.Values.Text = resources.GetString("lblSolucion.Values.Text")
        '
        'FrmVerConexion
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.txtCatalogo)
        Me.Controls.Add(Me.txtSolucion)
        Me.Controls.Add(Me.lblSolucion)
        Me.Controls.Add(Me.KryptonLabel1)
        Me.Name = "FrmVerConexion"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents txtCatalogo As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btnCatalogo As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Private WithEvents txtSolucion As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btnSolucion As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Private WithEvents lblSolucion As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
End Namespace
