Namespace Consultas
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucTareasAccion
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucTareasAccion))
        Me.Label1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.dgvTareas = New System.Windows.Forms.DataGridView()
        Me.colIco = New System.Windows.Forms.DataGridViewImageColumn()
        Me.colFecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDescCorta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colResultado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        CType(Me.dgvTareas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.Label1.Values.Text = resources.GetString("Label1.Values.Text")
        '
        'dgvTareas
        '
        Me.dgvTareas.AllowUserToAddRows = False
        Me.dgvTareas.AllowUserToDeleteRows = False
        Me.dgvTareas.AllowUserToResizeRows = False
        resources.ApplyResources(Me.dgvTareas, "dgvTareas")
        Me.dgvTareas.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvTareas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTareas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colIco, Me.colFecha, Me.colDescCorta, Me.colResultado})
        Me.dgvTareas.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvTareas.MultiSelect = False
        Me.dgvTareas.Name = "dgvTareas"
        Me.dgvTareas.RowHeadersVisible = False
        Me.dgvTareas.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvTareas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTareas.ShowEditingIcon = False
        '
        'colIco
        '
        Me.colIco.FillWeight = 1.319797!
        resources.ApplyResources(Me.colIco, "colIco")
        Me.colIco.Name = "colIco"
        Me.colIco.ReadOnly = True
        Me.colIco.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'colFecha
        '
        resources.ApplyResources(Me.colFecha, "colFecha")
        Me.colFecha.Name = "colFecha"
        '
        'colDescCorta
        '
        Me.colDescCorta.FillWeight = 11.0!
        resources.ApplyResources(Me.colDescCorta, "colDescCorta")
        Me.colDescCorta.Name = "colDescCorta"
        Me.colDescCorta.ReadOnly = True
        '
        'colResultado
        '
        Me.colResultado.FillWeight = 5.0!
        resources.ApplyResources(Me.colResultado, "colResultado")
        Me.colResultado.Name = "colResultado"
        Me.colResultado.ReadOnly = True
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.FillWeight = 1.319797!
        resources.ApplyResources(Me.DataGridViewImageColumn1, "DataGridViewImageColumn1")
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.ReadOnly = True
        Me.DataGridViewImageColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'ucTareasAccion
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.dgvTareas)
        Me.Controls.Add(Me.Label1)
        Me.Name = "ucTareasAccion"
        CType(Me.dgvTareas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents dgvTareas As DataGridView
    Friend WithEvents DataGridViewImageColumn1 As DataGridViewImageColumn
    Friend WithEvents colIco As DataGridViewImageColumn
    Friend WithEvents colFecha As DataGridViewTextBoxColumn
    Friend WithEvents colDescCorta As DataGridViewTextBoxColumn
    Friend WithEvents colResultado As DataGridViewTextBoxColumn
End Class
End Namespace
