Namespace Aplicaciones
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucConfigParametro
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucConfigParametro))
        Me.lblNombreParametro = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cboParametros = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.chkConstante = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.cboParametros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblNombreParametro
        '
        resources.ApplyResources(Me.lblNombreParametro, "lblNombreParametro")
        Me.lblNombreParametro.Name = "lblNombreParametro"
        Me.lblNombreParametro.Values.Text = resources.GetString("lblNombreParametro.Values.Text")
        '
        'cboParametros
        '
        resources.ApplyResources(Me.cboParametros, "cboParametros")
        Me.cboParametros.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboParametros.DropDownWidth = 188
        Me.cboParametros.FormattingEnabled = True
        Me.cboParametros.Name = "cboParametros"
        '
        'chkConstante
        '
        resources.ApplyResources(Me.chkConstante, "chkConstante")
        Me.chkConstante.Name = "chkConstante"
        Me.chkConstante.Values.Text = resources.GetString("chkConstante.Values.Text")
        '
        'ucConfigParametro
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.chkConstante)
        Me.Controls.Add(Me.cboParametros)
        Me.Controls.Add(Me.lblNombreParametro)
        Me.Name = "ucConfigParametro"
        CType(Me.cboParametros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblNombreParametro As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cboParametros As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents chkConstante As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class
End Namespace
