Namespace Consultas
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFiltroConsulta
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmFiltroConsulta))
        Me.comboOperador = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.Label2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.CheckArrastrar = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.txtSeleccion = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnObjeto = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.chkActivo = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkParametro = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.lblParametro = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chkExploracion = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.txtNombreParametro = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.PanelFiltro = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonHeaderGroup2 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.btnOpciones = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonGroupBox1 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.btnActualizarLov = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.PanelAvanzado = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        CType(Me.comboOperador, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelFiltro, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonHeaderGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonHeaderGroup2.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonHeaderGroup2.Panel.SuspendLayout()
        Me.KryptonHeaderGroup2.SuspendLayout()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        CType(Me.KryptonGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroupBox1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroupBox1.Panel.SuspendLayout()
        Me.KryptonGroupBox1.SuspendLayout()
        CType(Me.PanelAvanzado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelAvanzado.SuspendLayout()
        Me.SuspendLayout()
        '
        'comboOperador
        '
        Me.comboOperador.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboOperador.DropDownWidth = 162
        resources.ApplyResources(Me.comboOperador, "comboOperador")
        Me.comboOperador.Name = "comboOperador"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.Label2.Values.Text = resources.GetString("Label2.Values.Text")
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.Label1.Values.Text = resources.GetString("Label1.Values.Text")
        '
        'CheckArrastrar
        '
        resources.ApplyResources(Me.CheckArrastrar, "CheckArrastrar")
        Me.CheckArrastrar.Name = "CheckArrastrar"
        Me.CheckArrastrar.Values.Text = resources.GetString("CheckArrastrar.Values.Text")
        '
        'txtSeleccion
        '
        Me.txtSeleccion.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnObjeto})
        resources.ApplyResources(Me.txtSeleccion, "txtSeleccion")
        Me.txtSeleccion.Name = "txtSeleccion"
        Me.txtSeleccion.ReadOnly = True
        '
        'btnObjeto
        '
        Me.btnObjeto.Image = My.Resources.Resources.btnEdit
        Me.btnObjeto.UniqueName = "1494FB7723C5476F6BAF2577B65A7949"
        '
        'chkActivo
        '
        resources.ApplyResources(Me.chkActivo, "chkActivo")
        Me.chkActivo.Name = "chkActivo"
        Me.chkActivo.Values.Text = resources.GetString("chkActivo.Values.Text")
        '
        'chkParametro
        '
        resources.ApplyResources(Me.chkParametro, "chkParametro")
        Me.chkParametro.Name = "chkParametro"
        Me.chkParametro.Values.Text = resources.GetString("chkParametro.Values.Text")
        '
        'lblParametro
        '
        resources.ApplyResources(Me.lblParametro, "lblParametro")
        Me.lblParametro.Name = "lblParametro"
        Me.lblParametro.Values.Text = resources.GetString("lblParametro.Values.Text")
        '
        'chkExploracion
        '
        resources.ApplyResources(Me.chkExploracion, "chkExploracion")
        Me.chkExploracion.Name = "chkExploracion"
        Me.chkExploracion.Values.Text = resources.GetString("chkExploracion.Values.Text")
        '
        'txtNombreParametro
        '
        resources.ApplyResources(Me.txtNombreParametro, "txtNombreParametro")
        Me.txtNombreParametro.Name = "txtNombreParametro"
        '
        'PanelFiltro
        '
        resources.ApplyResources(Me.PanelFiltro, "PanelFiltro")
        Me.PanelFiltro.Name = "PanelFiltro"
        '
        'KryptonHeaderGroup2
        '
        Me.KryptonHeaderGroup2.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.btnOpciones})
        resources.ApplyResources(Me.KryptonHeaderGroup2, "KryptonHeaderGroup2")
        Me.KryptonHeaderGroup2.HeaderVisibleSecondary = False
        Me.KryptonHeaderGroup2.Name = "KryptonHeaderGroup2"
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.KryptonPanel1)
        Me.KryptonHeaderGroup2.ValuesPrimary.Heading = resources.GetString("KryptonHeaderGroup2.ValuesPrimary.Heading")
        Me.KryptonHeaderGroup2.ValuesPrimary.Image = CType(resources.GetObject("KryptonHeaderGroup2.ValuesPrimary.Image"), System.Drawing.Image)
        '
        'btnOpciones
        '
        resources.ApplyResources(Me.btnOpciones, "btnOpciones")
        Me.btnOpciones.UniqueName = "183FEE5DB8734C5618AB805FD7F650DA"
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.PanelFiltro)
        Me.KryptonPanel1.Controls.Add(Me.Label2)
        Me.KryptonPanel1.Controls.Add(Me.comboOperador)
        resources.ApplyResources(Me.KryptonPanel1, "KryptonPanel1")
        Me.KryptonPanel1.Name = "KryptonPanel1"
        '
        'KryptonGroupBox1
        '
        resources.ApplyResources(Me.KryptonGroupBox1, "KryptonGroupBox1")
        Me.KryptonGroupBox1.Name = "KryptonGroupBox1"
        '
        'KryptonGroupBox1.Panel
        '
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.btnActualizarLov)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.Label1)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.chkActivo)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.lblParametro)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.txtSeleccion)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.txtNombreParametro)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.chkExploracion)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.CheckArrastrar)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.chkParametro)
        Me.KryptonGroupBox1.Values.Heading = resources.GetString("KryptonGroupBox1.Values.Heading")
        '
        'btnActualizarLov
        '
        resources.ApplyResources(Me.btnActualizarLov, "btnActualizarLov")
        Me.btnActualizarLov.Name = "btnActualizarLov"
        Me.btnActualizarLov.Values.Text = resources.GetString("btnActualizarLov.Values.Text")
        '
        'PanelAvanzado
        '
        Me.PanelAvanzado.Controls.Add(Me.KryptonGroupBox1)
        resources.ApplyResources(Me.PanelAvanzado, "PanelAvanzado")
        Me.PanelAvanzado.Name = "PanelAvanzado"
        '
        'FrmFiltroConsulta
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.KryptonHeaderGroup2)
        Me.Controls.Add(Me.PanelAvanzado)
        Me.MinimumSize = New System.Drawing.Size(442, 420)
        Me.Name = "FrmFiltroConsulta"
        CType(Me.comboOperador, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelFiltro, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonHeaderGroup2.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup2.Panel.ResumeLayout(False)
        CType(Me.KryptonHeaderGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup2.ResumeLayout(False)
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        Me.KryptonPanel1.PerformLayout()
        CType(Me.KryptonGroupBox1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox1.Panel.ResumeLayout(False)
        Me.KryptonGroupBox1.Panel.PerformLayout()
        CType(Me.KryptonGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox1.ResumeLayout(False)
        CType(Me.PanelAvanzado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelAvanzado.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents comboOperador As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents Label2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents CheckArrastrar As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents txtSeleccion As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents chkExploracion As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkParametro As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents txtNombreParametro As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblParametro As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkActivo As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents PanelFiltro As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonHeaderGroup2 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents btnOpciones As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents PanelAvanzado As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroupBox1 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents btnObjeto As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents btnActualizarLov As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
End Namespace
