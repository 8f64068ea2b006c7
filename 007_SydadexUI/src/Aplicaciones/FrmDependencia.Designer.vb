Namespace Aplicaciones
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDependencia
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

    Friend WithEvents txtNombre As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblNombre As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtOrigen As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDestino As ComponentFactory.Krypton.Toolkit.KryptonTextBox

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Friend WithEvents chkSoloDestino As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkSoloVisible As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkAutoNombre As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents TabControl1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents TabDefinición As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents TabExcepciones As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents Label6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tvFiltros As System.Windows.Forms.TreeView
    Friend WithEvents KryptonWrapLabel2 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents KryptonWrapLabel1 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents btnOrigen As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents btnDestino As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Private WithEvents panelFiltros As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Private WithEvents KryptonHeaderGroup1 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents tvObjetosConsulta As System.Windows.Forms.TreeView
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDependencia))
        Me.lblNombre = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtNombre = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtOrigen = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnOrigen = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.Label1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtDestino = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnDestino = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.chkSoloDestino = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkSoloVisible = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkAutoNombre = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.TabControl1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.TabDefinición = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonWrapLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.TabExcepciones = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonHeaderGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.tvFiltros = New System.Windows.Forms.TreeView()
        Me.panelFiltros = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.tvObjetosConsulta = New System.Windows.Forms.TreeView()
        Me.KryptonWrapLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.Label6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        CType(Me.TabDefinición, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDefinición.SuspendLayout()
        CType(Me.TabExcepciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabExcepciones.SuspendLayout()
        CType(Me.KryptonHeaderGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonHeaderGroup1.Panel.SuspendLayout()
        Me.KryptonHeaderGroup1.SuspendLayout()
        CType(Me.panelFiltros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelFiltros.Panel.SuspendLayout()
        Me.panelFiltros.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblNombre
        '
        resources.ApplyResources(Me.lblNombre, "lblNombre")
        Me.lblNombre.Name = "lblNombre"
        Me.lblNombre.Values.Text = resources.GetString("lblNombre.Values.Text")
        '
        'txtNombre
        '
        resources.ApplyResources(Me.txtNombre, "txtNombre")
        Me.txtNombre.MinimumSize = New System.Drawing.Size(0, 24)
        Me.txtNombre.Name = "txtNombre"
        '
        'txtOrigen
        '
        resources.ApplyResources(Me.txtOrigen, "txtOrigen")
        Me.txtOrigen.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnOrigen})
        Me.txtOrigen.Name = "txtOrigen"
        Me.txtOrigen.ReadOnly = True
        '
        'btnOrigen
        '
        Me.btnOrigen.Image = My.Resources.Resources.btnEdit
        Me.btnOrigen.UniqueName = "321AB7947FE84656D2B5568A9F15E276"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.Label1.Values.Text = resources.GetString("Label1.Values.Text")
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.Label2.Values.Text = resources.GetString("Label2.Values.Text")
        '
        'txtDestino
        '
        resources.ApplyResources(Me.txtDestino, "txtDestino")
        Me.txtDestino.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnDestino})
        Me.txtDestino.Name = "txtDestino"
        Me.txtDestino.ReadOnly = True
        '
        'btnDestino
        '
        Me.btnDestino.Image = My.Resources.Resources.btnEdit
        Me.btnDestino.UniqueName = "32EB8988028B4902E5AE443DE8B8042F"
        '
        'chkSoloDestino
        '
        resources.ApplyResources(Me.chkSoloDestino, "chkSoloDestino")
        Me.chkSoloDestino.Name = "chkSoloDestino"
        Me.chkSoloDestino.Values.Text = resources.GetString("chkSoloDestino.Values.Text")
        '
        'chkSoloVisible
        '
        resources.ApplyResources(Me.chkSoloVisible, "chkSoloVisible")
        Me.chkSoloVisible.Name = "chkSoloVisible"
        Me.chkSoloVisible.Values.Text = resources.GetString("chkSoloVisible.Values.Text")
        '
        'chkAutoNombre
        '
        resources.ApplyResources(Me.chkAutoNombre, "chkAutoNombre")
        Me.chkAutoNombre.Name = "chkAutoNombre"
        Me.chkAutoNombre.Values.Text = resources.GetString("chkAutoNombre.Values.Text")
        '
        'TabControl1
        '
        Me.TabControl1.Bar.BarOrientation = ComponentFactory.Krypton.Toolkit.VisualOrientation.Left
        Me.TabControl1.Bar.ItemOrientation = ComponentFactory.Krypton.Toolkit.ButtonOrientation.FixedTop
        Me.TabControl1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.TabControl1.Button.ContextButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.TabDefinición, Me.TabExcepciones})
        Me.TabControl1.SelectedIndex = 1
        '
        'TabDefinición
        '
        Me.TabDefinición.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabDefinición.Controls.Add(Me.KryptonWrapLabel2)
        Me.TabDefinición.Controls.Add(Me.lblNombre)
        Me.TabDefinición.Controls.Add(Me.chkSoloVisible)
        Me.TabDefinición.Controls.Add(Me.chkAutoNombre)
        Me.TabDefinición.Controls.Add(Me.chkSoloDestino)
        Me.TabDefinición.Controls.Add(Me.txtNombre)
        Me.TabDefinición.Controls.Add(Me.txtOrigen)
        Me.TabDefinición.Controls.Add(Me.Label1)
        Me.TabDefinición.Controls.Add(Me.txtDestino)
        Me.TabDefinición.Controls.Add(Me.Label2)
        Me.TabDefinición.Flags = 65534
        Me.TabDefinición.LastVisibleSet = True
        Me.TabDefinición.MinimumSize = New System.Drawing.Size(50, 50)
        Me.TabDefinición.Name = "TabDefinición"
        resources.ApplyResources(Me.TabDefinición, "TabDefinición")
        Me.TabDefinición.UniqueName = "1090D1DA03DD4672149587AC0C0B3E2A"
        '
        'KryptonWrapLabel2
        '
        resources.ApplyResources(Me.KryptonWrapLabel2, "KryptonWrapLabel2")
        Me.KryptonWrapLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.KryptonWrapLabel2.Name = "KryptonWrapLabel2"
        '
        'TabExcepciones
        '
        Me.TabExcepciones.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabExcepciones.Controls.Add(Me.KryptonHeaderGroup1)
        Me.TabExcepciones.Controls.Add(Me.panelFiltros)
        Me.TabExcepciones.Controls.Add(Me.KryptonWrapLabel1)
        Me.TabExcepciones.Controls.Add(Me.Label6)
        Me.TabExcepciones.Flags = 65534
        Me.TabExcepciones.LastVisibleSet = True
        Me.TabExcepciones.MinimumSize = New System.Drawing.Size(50, 50)
        Me.TabExcepciones.Name = "TabExcepciones"
        resources.ApplyResources(Me.TabExcepciones, "TabExcepciones")
        Me.TabExcepciones.UniqueName = "FA60AB6EA5B3448E239A90CB4733E801"
        '
        'KryptonHeaderGroup1
        '
        resources.ApplyResources(Me.KryptonHeaderGroup1, "KryptonHeaderGroup1")
        Me.KryptonHeaderGroup1.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.DockInactive
        Me.KryptonHeaderGroup1.HeaderVisibleSecondary = False
        Me.KryptonHeaderGroup1.Name = "KryptonHeaderGroup1"
        Me.KryptonHeaderGroup1.Panel.Controls.Add(Me.tvFiltros)
        Me.KryptonHeaderGroup1.ValuesPrimary.Heading = resources.GetString("KryptonHeaderGroup1.ValuesPrimary.Heading")
        Me.KryptonHeaderGroup1.ValuesPrimary.Image = CType(resources.GetObject("KryptonHeaderGroup1.ValuesPrimary.Image"), System.Drawing.Image)
        '
        'tvFiltros
        '
        resources.ApplyResources(Me.tvFiltros, "tvFiltros")
        Me.tvFiltros.Name = "tvFiltros"
        '
        'panelFiltros
        '
        Me.panelFiltros.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.DockInactive
        Me.panelFiltros.HeaderVisibleSecondary = False
        resources.ApplyResources(Me.panelFiltros, "panelFiltros")
        Me.panelFiltros.Name = "panelFiltros"
        Me.panelFiltros.Panel.Controls.Add(Me.tvObjetosConsulta)
        Me.panelFiltros.ValuesPrimary.Heading = resources.GetString("panelFiltros.ValuesPrimary.Heading")
        Me.panelFiltros.ValuesPrimary.Image = CType(resources.GetObject("panelFiltros.ValuesPrimary.Image"), System.Drawing.Image)
        '
        'tvObjetosConsulta
        '
        resources.ApplyResources(Me.tvObjetosConsulta, "tvObjetosConsulta")
        Me.tvObjetosConsulta.Name = "tvObjetosConsulta"
        '
        'KryptonWrapLabel1
        '
        resources.ApplyResources(Me.KryptonWrapLabel1, "KryptonWrapLabel1")
        Me.KryptonWrapLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.KryptonWrapLabel1.Name = "KryptonWrapLabel1"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        Me.Label6.Values.Text = resources.GetString("Label6.Values.Text")
        '
        'FrmDependencia
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.TabControl1)
        Me.MinimumSize = New System.Drawing.Size(292, 284)
        Me.Name = "FrmDependencia"
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        CType(Me.TabDefinición, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDefinición.ResumeLayout(False)
        Me.TabDefinición.PerformLayout()
        CType(Me.TabExcepciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabExcepciones.ResumeLayout(False)
        Me.TabExcepciones.PerformLayout()
        Me.KryptonHeaderGroup1.Panel.ResumeLayout(False)
        CType(Me.KryptonHeaderGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup1.ResumeLayout(False)
        Me.panelFiltros.Panel.ResumeLayout(False)
        CType(Me.panelFiltros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelFiltros.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
