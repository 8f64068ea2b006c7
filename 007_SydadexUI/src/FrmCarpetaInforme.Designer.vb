<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCarpetaInforme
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
        Me.TabControl1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.TabDefinicion = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.TabPermisos = New ComponentFactory.Krypton.Navigator.KryptonPage()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        CType(Me.TabDefinicion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabPermisos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Bar.BarOrientation = ComponentFactory.Krypton.Toolkit.VisualOrientation.Left
        Me.TabControl1.Bar.ItemOrientation = ComponentFactory.Krypton.Toolkit.ButtonOrientation.FixedTop
        Me.TabControl1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.TabControl1.Button.ContextButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.TabControl1.Button.NextButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.TabDefinicion, Me.TabPermisos})
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(529, 458)
        Me.TabControl1.TabIndex = 10
        '
        'TabDefinicion
        '
        Me.TabDefinicion.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabDefinicion.Flags = 65534
        Me.TabDefinicion.LastVisibleSet = True
        Me.TabDefinicion.MinimumSize = New System.Drawing.Size(50, 50)
        Me.TabDefinicion.Name = "TabDefinicion"
        Me.TabDefinicion.Size = New System.Drawing.Size(455, 456)
        Me.TabDefinicion.Text = "Definición"
        Me.TabDefinicion.ToolTipTitle = "Page ToolTip"
        Me.TabDefinicion.UniqueName = "F66BBB884AD542A9FDBAF632186D90B7"
        '
        'TabPermisos
        '
        Me.TabPermisos.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabPermisos.Flags = 65534
        Me.TabPermisos.LastVisibleSet = True
        Me.TabPermisos.MinimumSize = New System.Drawing.Size(50, 50)
        Me.TabPermisos.Name = "TabPermisos"
        Me.TabPermisos.Size = New System.Drawing.Size(393, 458)
        Me.TabPermisos.Text = "Permisos"
        Me.TabPermisos.ToolTipTitle = "Page ToolTip"
        Me.TabPermisos.UniqueName = "0D31271B176B4F412FA580A719366A14"
        '
        'FrmCarpetaObjeto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "FrmCarpetaObjeto"
        Me.Size = New System.Drawing.Size(529, 458)
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        CType(Me.TabDefinicion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabPermisos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents TabControl1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Private WithEvents TabDefinicion As ComponentFactory.Krypton.Navigator.KryptonPage
    Private WithEvents TabPermisos As ComponentFactory.Krypton.Navigator.KryptonPage
End Class
