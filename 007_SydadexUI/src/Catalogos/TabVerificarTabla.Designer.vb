Namespace Catalogos
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TabVerificarTabla
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TabVerificarTabla))
        Me.DataSet1 = New System.Data.DataSet()
        Me.tabCampos = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.dgCampos = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.CampoDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoDBDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DiagnosticoDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.panelSincronizar = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.btnSincronizarCampos = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.panelInfoCampos = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.txtAviso = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.icoWarning = New System.Windows.Forms.PictureBox()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabCampos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgCampos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panelSincronizar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelSincronizar.Panel.SuspendLayout()
        Me.panelSincronizar.SuspendLayout()
        CType(Me.panelInfoCampos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelInfoCampos.SuspendLayout()
        CType(Me.icoWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "NewDataSet"
        Me.DataSet1.Tables.AddRange(New System.Data.DataTable() {Me.tabCampos})
        '
        'tabCampos
        '
        Me.tabCampos.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4})
        Me.tabCampos.TableName = "tabCampos"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "Campo"
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "Tipo"
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "Tipo DB"
        '
        'DataColumn4
        '
        Me.DataColumn4.Caption = "Diagnóstico"
        Me.DataColumn4.ColumnName = "Diagnostico"
        '
        'dgCampos
        '
        Me.dgCampos.AllowUserToAddRows = False
        Me.dgCampos.AllowUserToDeleteRows = False
        resources.ApplyResources(Me.dgCampos, "dgCampos")
        Me.dgCampos.AutoGenerateColumns = False
        Me.dgCampos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgCampos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CampoDataGridViewTextBoxColumn, Me.TipoDataGridViewTextBoxColumn, Me.TipoDBDataGridViewTextBoxColumn, Me.DiagnosticoDataGridViewTextBoxColumn})
        Me.dgCampos.DataMember = "tabCampos"
        Me.dgCampos.DataSource = Me.DataSet1
        Me.dgCampos.GridStyles.Style = ComponentFactory.Krypton.Toolkit.DataGridViewStyle.Mixed
        Me.dgCampos.GridStyles.StyleBackground = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet
        Me.dgCampos.Name = "dgCampos"
        Me.dgCampos.ReadOnly = True
        Me.dgCampos.RowHeadersVisible = False
        '
        'CampoDataGridViewTextBoxColumn
        '
        Me.CampoDataGridViewTextBoxColumn.DataPropertyName = "Campo"
        resources.ApplyResources(Me.CampoDataGridViewTextBoxColumn, "CampoDataGridViewTextBoxColumn")
        Me.CampoDataGridViewTextBoxColumn.Name = "CampoDataGridViewTextBoxColumn"
        Me.CampoDataGridViewTextBoxColumn.ReadOnly = True
        '
        'TipoDataGridViewTextBoxColumn
        '
        Me.TipoDataGridViewTextBoxColumn.DataPropertyName = "Tipo"
        resources.ApplyResources(Me.TipoDataGridViewTextBoxColumn, "TipoDataGridViewTextBoxColumn")
        Me.TipoDataGridViewTextBoxColumn.Name = "TipoDataGridViewTextBoxColumn"
        Me.TipoDataGridViewTextBoxColumn.ReadOnly = True
        '
        'TipoDBDataGridViewTextBoxColumn
        '
        Me.TipoDBDataGridViewTextBoxColumn.DataPropertyName = "Tipo DB"
        resources.ApplyResources(Me.TipoDBDataGridViewTextBoxColumn, "TipoDBDataGridViewTextBoxColumn")
        Me.TipoDBDataGridViewTextBoxColumn.Name = "TipoDBDataGridViewTextBoxColumn"
        Me.TipoDBDataGridViewTextBoxColumn.ReadOnly = True
        '
        'DiagnosticoDataGridViewTextBoxColumn
        '
        Me.DiagnosticoDataGridViewTextBoxColumn.DataPropertyName = "Diagnostico"
        resources.ApplyResources(Me.DiagnosticoDataGridViewTextBoxColumn, "DiagnosticoDataGridViewTextBoxColumn")
        Me.DiagnosticoDataGridViewTextBoxColumn.Name = "DiagnosticoDataGridViewTextBoxColumn"
        Me.DiagnosticoDataGridViewTextBoxColumn.ReadOnly = True
        '
        'panelSincronizar
        '
        Me.panelSincronizar.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.btnSincronizarCampos})
        resources.ApplyResources(Me.panelSincronizar, "panelSincronizar")
        Me.panelSincronizar.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.DockInactive
        Me.panelSincronizar.HeaderVisibleSecondary = False
        Me.panelSincronizar.Name = "panelSincronizar"
        '
        'panelSincronizar.Panel
        '
        Me.panelSincronizar.Panel.Controls.Add(Me.dgCampos)
        Me.panelSincronizar.ValuesPrimary.Heading = resources.GetString("panelSincronizar.ValuesPrimary.Heading")
        Me.panelSincronizar.ValuesPrimary.Image = CType(resources.GetObject("panelSincronizar.ValuesPrimary.Image"), System.Drawing.Image)
        Me.panelSincronizar.ValuesSecondary.Heading = resources.GetString("panelSincronizar.ValuesSecondary.Heading")
        '
        'btnSincronizarCampos
        '
        Me.btnSincronizarCampos.Image = My.Resources.Resources.refresh
        resources.ApplyResources(Me.btnSincronizarCampos, "btnSincronizarCampos")
        Me.btnSincronizarCampos.UniqueName = "2B48979988B9491525BB3FDE44883690"
        '
        'panelInfoCampos
        '
        Me.panelInfoCampos.Controls.Add(Me.txtAviso)
        Me.panelInfoCampos.Controls.Add(Me.icoWarning)
        resources.ApplyResources(Me.panelInfoCampos, "panelInfoCampos")
        Me.panelInfoCampos.Name = "panelInfoCampos"
        Me.panelInfoCampos.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridHeaderRowList
        '
        'txtAviso
        '
        resources.ApplyResources(Me.txtAviso, "txtAviso")
        Me.txtAviso.Name = "txtAviso"
        Me.txtAviso.Values.Text = resources.GetString("txtAviso.Values.Text")
        '
        'icoWarning
        '
        Me.icoWarning.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.icoWarning, "icoWarning")
        Me.icoWarning.Name = "icoWarning"
        Me.icoWarning.TabStop = False
        '
        'TabVerificarTabla
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.panelSincronizar)
        Me.Controls.Add(Me.panelInfoCampos)
        Me.Name = "TabVerificarTabla"
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabCampos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgCampos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelSincronizar.Panel.ResumeLayout(False)
        CType(Me.panelSincronizar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelSincronizar.ResumeLayout(False)
        CType(Me.panelInfoCampos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelInfoCampos.ResumeLayout(False)
        Me.panelInfoCampos.PerformLayout()
        CType(Me.icoWarning, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DataSet1 As DataSet
    Friend WithEvents tabCampos As DataTable
    Friend WithEvents DataColumn1 As DataColumn
    Friend WithEvents DataColumn2 As DataColumn
    Friend WithEvents DataColumn3 As DataColumn
    Friend WithEvents DataColumn4 As DataColumn
    Friend WithEvents dgCampos As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents CampoDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents TipoDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents TipoDBDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents DiagnosticoDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Private WithEvents panelSincronizar As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents btnSincronizarCampos As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents panelInfoCampos As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents icoWarning As PictureBox
    Friend WithEvents txtAviso As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
End Namespace
