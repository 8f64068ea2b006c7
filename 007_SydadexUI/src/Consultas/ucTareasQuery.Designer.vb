Namespace Consultas
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucTareasQuery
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucTareasQuery))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.dgvQueries = New System.Windows.Forms.DataGridView()
        Me.colIco = New System.Windows.Forms.DataGridViewImageColumn()
        Me.colDescCorta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRegistros = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        CType(Me.dgvQueries, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.Label1.Values.Text = resources.GetString("Label1.Values.Text")
        '
        'dgvQueries
        '
        Me.dgvQueries.AllowUserToAddRows = False
        Me.dgvQueries.AllowUserToDeleteRows = False
        Me.dgvQueries.AllowUserToResizeRows = False
        resources.ApplyResources(Me.dgvQueries, "dgvQueries")
        Me.dgvQueries.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvQueries.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvQueries.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colIco, Me.colDescCorta, Me.colRegistros})
        Me.dgvQueries.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvQueries.MultiSelect = False
        Me.dgvQueries.Name = "dgvQueries"
        Me.dgvQueries.RowHeadersVisible = False
        Me.dgvQueries.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvQueries.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvQueries.ShowEditingIcon = False
        '
        'colIco
        '
        Me.colIco.FillWeight = 5.0!
        resources.ApplyResources(Me.colIco, "colIco")
        Me.colIco.Name = "colIco"
        Me.colIco.ReadOnly = True
        Me.colIco.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'colDescCorta
        '
        Me.colDescCorta.FillWeight = 108.9824!
        resources.ApplyResources(Me.colDescCorta, "colDescCorta")
        Me.colDescCorta.Name = "colDescCorta"
        Me.colDescCorta.ReadOnly = True
        '
        'colRegistros
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colRegistros.DefaultCellStyle = DataGridViewCellStyle1
        Me.colRegistros.FillWeight = 10.0!
        resources.ApplyResources(Me.colRegistros, "colRegistros")
        Me.colRegistros.Name = "colRegistros"
        Me.colRegistros.ReadOnly = True
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.FillWeight = 5.0!
        resources.ApplyResources(Me.DataGridViewImageColumn1, "DataGridViewImageColumn1")
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.ReadOnly = True
        Me.DataGridViewImageColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'ucTareasQuery
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.dgvQueries)
        Me.Controls.Add(Me.Label1)
        Me.Name = "ucTareasQuery"
        CType(Me.dgvQueries, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents dgvQueries As DataGridView
    Friend WithEvents colIco As DataGridViewImageColumn
    Friend WithEvents colDescCorta As DataGridViewTextBoxColumn
    Friend WithEvents colRegistros As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewImageColumn1 As DataGridViewImageColumn
End Class
End Namespace
