Namespace EditorAplicaciones
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucPanelEstructura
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucPanelEstructura))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnColumnas = New System.Windows.Forms.ToolStripButton()
        Me.btnFiltros = New System.Windows.Forms.ToolStripButton()
        Me.btnOrdenaciones = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.CanOverflow = False
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnColumnas, Me.btnFiltros, Me.btnOrdenaciones})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(276, 23)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnColumnas
        '
        Me.btnColumnas.CheckOnClick = True
        Me.btnColumnas.Image = CType(resources.GetObject("btnColumnas.Image"), System.Drawing.Image)
        Me.btnColumnas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnColumnas.Name = "btnColumnas"
        Me.btnColumnas.Size = New System.Drawing.Size(81, 20)
        Me.btnColumnas.Text = "Columnas"
        '
        'btnFiltros
        '
        Me.btnFiltros.CheckOnClick = True
        Me.btnFiltros.Image = CType(resources.GetObject("btnFiltros.Image"), System.Drawing.Image)
        Me.btnFiltros.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnFiltros.Name = "btnFiltros"
        Me.btnFiltros.Size = New System.Drawing.Size(59, 20)
        Me.btnFiltros.Text = "Filtros"
        '
        'btnOrdenaciones
        '
        Me.btnOrdenaciones.CheckOnClick = True
        Me.btnOrdenaciones.Image = CType(resources.GetObject("btnOrdenaciones.Image"), System.Drawing.Image)
        Me.btnOrdenaciones.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOrdenaciones.Name = "btnOrdenaciones"
        Me.btnOrdenaciones.Size = New System.Drawing.Size(100, 20)
        Me.btnOrdenaciones.Text = "Ordenaciones"
        '
        'ucPanelEstructura
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "ucPanelEstructura"
        Me.Size = New System.Drawing.Size(276, 236)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnColumnas As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnFiltros As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnOrdenaciones As System.Windows.Forms.ToolStripButton

End Class
End Namespace
