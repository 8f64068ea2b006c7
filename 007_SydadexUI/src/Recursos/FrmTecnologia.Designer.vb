Namespace Recursos
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTecnologia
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTecnologia))
        Me.TabControl1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.TabTec = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.btnConnString = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.chkArchivo = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.lblAviso = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.txtConnString = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.Label4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ComboProveedor = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.Label2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtNombre = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.Label1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TabAvanzado = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.panelCatalogoFiltros = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.KryptonListBox1 = New ComponentFactory.Krypton.Toolkit.KryptonListBox()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chkWith = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkAnsi92 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonWrapLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.txtFormatoFecha = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        CType(Me.TabTec, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabTec.SuspendLayout()
        CType(Me.ComboProveedor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabAvanzado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAvanzado.SuspendLayout()
        CType(Me.panelCatalogoFiltros, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panelCatalogoFiltros.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelCatalogoFiltros.Panel.SuspendLayout()
        Me.panelCatalogoFiltros.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Bar.BarOrientation = ComponentFactory.Krypton.Toolkit.VisualOrientation.Left
        Me.TabControl1.Bar.ItemOrientation = ComponentFactory.Krypton.Toolkit.ButtonOrientation.FixedTop
        Me.TabControl1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.TabControl1.Button.ContextButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.TabControl1.Button.NextButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.TabTec, Me.TabAvanzado})
        Me.TabControl1.SelectedIndex = 1
        '
        'TabTec
        '
        '
        '
        '
        Me.TabTec.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabTec.Controls.Add(Me.btnConnString)
        Me.TabTec.Controls.Add(Me.chkArchivo)
        Me.TabTec.Controls.Add(Me.lblAviso)
        Me.TabTec.Controls.Add(Me.txtConnString)
        Me.TabTec.Controls.Add(Me.Label4)
        Me.TabTec.Controls.Add(Me.ComboProveedor)
        Me.TabTec.Controls.Add(Me.Label2)
        Me.TabTec.Controls.Add(Me.txtNombre)
        Me.TabTec.Controls.Add(Me.Label1)
        Me.TabTec.Flags = 65534
        Me.TabTec.LastVisibleSet = True
        resources.ApplyResources(Me.TabTec, "TabTec")
        Me.TabTec.Name = "TabTec"
        Me.TabTec.UniqueName = "97F9AC4ECD104EDDB88C208C0DF92B48"
        '
        'btnConnString
        '
        resources.ApplyResources(Me.btnConnString, "btnConnString")
        Me.btnConnString.Name = "btnConnString"
        Me.btnConnString.Values.Text = resources.GetString("btnConnString.Values.Text")
        '
        'chkArchivo
        '
        resources.ApplyResources(Me.chkArchivo, "chkArchivo")
        Me.chkArchivo.Name = "chkArchivo"
        Me.chkArchivo.Values.Text = resources.GetString("chkArchivo.Values.Text")
        '
        'lblAviso
        '
        resources.ApplyResources(Me.lblAviso, "lblAviso")
        Me.lblAviso.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.lblAviso.Name = "lblAviso"
        '
        'txtConnString
        '
        Me.txtConnString.AcceptsReturn = True
        resources.ApplyResources(Me.txtConnString, "txtConnString")
        Me.txtConnString.Name = "txtConnString"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.Label4.Values.Text = resources.GetString("Label4.Values.Text")
        '
        'ComboProveedor
        '
        Me.ComboProveedor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboProveedor.DropDownWidth = 171
        resources.ApplyResources(Me.ComboProveedor, "ComboProveedor")
        Me.ComboProveedor.Name = "ComboProveedor"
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
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.Label1.Values.Text = resources.GetString("Label1.Values.Text")
        '
        'TabAvanzado
        '
        '
        '
        '
        Me.TabAvanzado.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabAvanzado.Controls.Add(Me.panelCatalogoFiltros)
        Me.TabAvanzado.Controls.Add(Me.KryptonLabel1)
        Me.TabAvanzado.Controls.Add(Me.chkWith)
        Me.TabAvanzado.Controls.Add(Me.chkAnsi92)
        Me.TabAvanzado.Controls.Add(Me.KryptonWrapLabel3)
        Me.TabAvanzado.Controls.Add(Me.txtFormatoFecha)
        Me.TabAvanzado.Flags = 65534
        Me.TabAvanzado.LastVisibleSet = True
        resources.ApplyResources(Me.TabAvanzado, "TabAvanzado")
        Me.TabAvanzado.Name = "TabAvanzado"
        Me.TabAvanzado.UniqueName = "DC615471FD9F4D4F38838EA703EE2331"
        '
        'panelCatalogoFiltros
        '
        resources.ApplyResources(Me.panelCatalogoFiltros, "panelCatalogoFiltros")
        Me.panelCatalogoFiltros.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.DockInactive
        Me.panelCatalogoFiltros.HeaderVisibleSecondary = False
        Me.panelCatalogoFiltros.Name = "panelCatalogoFiltros"
        '
        'panelCatalogoFiltros.Panel
        '
        Me.panelCatalogoFiltros.Panel.Controls.Add(Me.KryptonListBox1)
        Me.panelCatalogoFiltros.ValuesPrimary.Heading = resources.GetString("panelCatalogoFiltros.ValuesPrimary.Heading")
        Me.panelCatalogoFiltros.ValuesPrimary.Image = CType(resources.GetObject("panelCatalogoFiltros.ValuesPrimary.Image"), System.Drawing.Image)
        '
        'KryptonListBox1
        '
        resources.ApplyResources(Me.KryptonListBox1, "KryptonListBox1")
        Me.KryptonListBox1.Name = "KryptonListBox1"
        '
        'KryptonLabel1
        '
        resources.ApplyResources(Me.KryptonLabel1, "KryptonLabel1")
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Values.Text = resources.GetString("KryptonLabel1.Values.Text")
        '
        'chkWith
        '
        resources.ApplyResources(Me.chkWith, "chkWith")
        Me.chkWith.Name = "chkWith"
        Me.chkWith.Values.Text = resources.GetString("chkWith.Values.Text")
        '
        'chkAnsi92
        '
        resources.ApplyResources(Me.chkAnsi92, "chkAnsi92")
        Me.chkAnsi92.Name = "chkAnsi92"
        Me.chkAnsi92.Values.Text = resources.GetString("chkAnsi92.Values.Text")
        '
        'KryptonWrapLabel3
        '
        resources.ApplyResources(Me.KryptonWrapLabel3, "KryptonWrapLabel3")
        Me.KryptonWrapLabel3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.KryptonWrapLabel3.Name = "KryptonWrapLabel3"
        '
        'txtFormatoFecha
        '
        resources.ApplyResources(Me.txtFormatoFecha, "txtFormatoFecha")
        Me.txtFormatoFecha.Name = "txtFormatoFecha"
        '
        'FrmTecnologia
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "FrmTecnologia"
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        CType(Me.TabTec, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabTec.ResumeLayout(False)
        Me.TabTec.PerformLayout()
        CType(Me.ComboProveedor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabAvanzado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAvanzado.ResumeLayout(False)
        Me.TabAvanzado.PerformLayout()
        CType(Me.panelCatalogoFiltros.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelCatalogoFiltros.Panel.ResumeLayout(False)
        CType(Me.panelCatalogoFiltros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelCatalogoFiltros.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As Global.ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents TabTec As Global.ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents TabAvanzado As Global.ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents lblAviso As Global.ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents txtConnString As Global.ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label4 As Global.ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ComboProveedor As Global.ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents Label2 As Global.ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtNombre As Global.ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label1 As Global.ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkAnsi92 As Global.ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonWrapLabel3 As Global.ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents txtFormatoFecha As Global.ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonListBox1 As Global.ComponentFactory.Krypton.Toolkit.KryptonListBox
    Friend WithEvents KryptonLabel1 As Global.ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkArchivo As Global.ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents panelCatalogoFiltros As Global.ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents btnConnString As Global.ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents chkWith As Global.ComponentFactory.Krypton.Toolkit.KryptonCheckBox
End Class
End Namespace
