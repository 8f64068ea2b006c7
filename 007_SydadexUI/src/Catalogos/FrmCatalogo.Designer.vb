Namespace Catalogos
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCatalogo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCatalogo))
        Me.TabControl1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.TabCatalogo = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.TabParametros = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.TabPermisos = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.KryptonWrapLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.KryptonWrapLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.txtPropietario = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnPropietario = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.Label5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.PanelPermisos = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.TabAvanzado = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.txtFiltroTablas = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.chkMostrarObjetosOcultos = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkEditorBiql = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.pUsuarioInactivo = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.icoWarning = New System.Windows.Forms.PictureBox()
        Me.KryptonWrapLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.udRegistros = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.udTimeout = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtFiltroDb = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        CType(Me.TabCatalogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabParametros, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabPermisos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPermisos.SuspendLayout()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelPermisos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabAvanzado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAvanzado.SuspendLayout()
        CType(Me.pUsuarioInactivo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pUsuarioInactivo.SuspendLayout()
        CType(Me.icoWarning, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.TabControl1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.TabCatalogo, Me.TabParametros, Me.TabPermisos, Me.TabAvanzado})
        Me.TabControl1.SelectedIndex = 3
        '
        'TabCatalogo
        '
        Me.TabCatalogo.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabCatalogo.Flags = 65534
        Me.TabCatalogo.LastVisibleSet = True
        resources.ApplyResources(Me.TabCatalogo, "TabCatalogo")
        Me.TabCatalogo.Name = "TabCatalogo"
        Me.TabCatalogo.UniqueName = "F66BBB884AD542A9FDBAF632186D90B7"
        '
        'TabParametros
        '
        Me.TabParametros.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabParametros.Flags = 65534
        Me.TabParametros.LastVisibleSet = True
        resources.ApplyResources(Me.TabParametros, "TabParametros")
        Me.TabParametros.Name = "TabParametros"
        Me.TabParametros.UniqueName = "63274516A69740ABEF98D06674363FF7"
        '
        'TabPermisos
        '
        Me.TabPermisos.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabPermisos.Controls.Add(Me.KryptonPanel1)
        Me.TabPermisos.Controls.Add(Me.KryptonWrapLabel1)
        Me.TabPermisos.Controls.Add(Me.txtPropietario)
        Me.TabPermisos.Controls.Add(Me.Label5)
        Me.TabPermisos.Controls.Add(Me.PanelPermisos)
        Me.TabPermisos.Flags = 65534
        Me.TabPermisos.LastVisibleSet = True
        resources.ApplyResources(Me.TabPermisos, "TabPermisos")
        Me.TabPermisos.Name = "TabPermisos"
        Me.TabPermisos.UniqueName = "0D31271B176B4F412FA580A719366A14"
        '
        'KryptonPanel1
        '
        resources.ApplyResources(Me.KryptonPanel1, "KryptonPanel1")
        Me.KryptonPanel1.Controls.Add(Me.PictureBox1)
        Me.KryptonPanel1.Controls.Add(Me.KryptonWrapLabel2)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.StateCommon.Color1 = System.Drawing.Color.Transparent
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'KryptonWrapLabel2
        '
        resources.ApplyResources(Me.KryptonWrapLabel2, "KryptonWrapLabel2")
        Me.KryptonWrapLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.KryptonWrapLabel2.Name = "KryptonWrapLabel2"
        '
        'KryptonWrapLabel1
        '
        resources.ApplyResources(Me.KryptonWrapLabel1, "KryptonWrapLabel1")
        Me.KryptonWrapLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.KryptonWrapLabel1.Name = "KryptonWrapLabel1"
        '
        'txtPropietario
        '
        resources.ApplyResources(Me.txtPropietario, "txtPropietario")
        Me.txtPropietario.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnPropietario})
        Me.txtPropietario.Name = "txtPropietario"
        Me.txtPropietario.ReadOnly = True
        '
        'btnPropietario
        '
        Me.btnPropietario.Image = Global.Sydadex.UI.My.Resources.Resources.btnEdit
        Me.btnPropietario.UniqueName = "AE7309CC097C42FC2CB7224E7EA2245F"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        Me.Label5.Values.Text = resources.GetString("Label5.Values.Text")
        '
        'PanelPermisos
        '
        resources.ApplyResources(Me.PanelPermisos, "PanelPermisos")
        Me.PanelPermisos.Name = "PanelPermisos"
        '
        'TabAvanzado
        '
        Me.TabAvanzado.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabAvanzado.Controls.Add(Me.txtFiltroDb)
        Me.TabAvanzado.Controls.Add(Me.txtFiltroTablas)
        Me.TabAvanzado.Controls.Add(Me.chkMostrarObjetosOcultos)
        Me.TabAvanzado.Controls.Add(Me.chkEditorBiql)
        Me.TabAvanzado.Controls.Add(Me.pUsuarioInactivo)
        Me.TabAvanzado.Controls.Add(Me.udRegistros)
        Me.TabAvanzado.Controls.Add(Me.udTimeout)
        Me.TabAvanzado.Controls.Add(Me.KryptonLabel2)
        Me.TabAvanzado.Controls.Add(Me.KryptonLabel3)
        Me.TabAvanzado.Controls.Add(Me.KryptonLabel1)
        Me.TabAvanzado.Controls.Add(Me.Label10)
        Me.TabAvanzado.Controls.Add(Me.Label8)
        Me.TabAvanzado.Flags = 65534
        Me.TabAvanzado.LastVisibleSet = True
        resources.ApplyResources(Me.TabAvanzado, "TabAvanzado")
        Me.TabAvanzado.Name = "TabAvanzado"
        Me.TabAvanzado.UniqueName = "2DD377F7D7B6423A368479D710010EC7"
        '
        'txtFiltroTablas
        '
        resources.ApplyResources(Me.txtFiltroTablas, "txtFiltroTablas")
        Me.txtFiltroTablas.Name = "txtFiltroTablas"
        '
        'chkMostrarObjetosOcultos
        '
        resources.ApplyResources(Me.chkMostrarObjetosOcultos, "chkMostrarObjetosOcultos")
        Me.chkMostrarObjetosOcultos.Name = "chkMostrarObjetosOcultos"
        Me.chkMostrarObjetosOcultos.Values.Text = resources.GetString("chkMostrarObjetosOcultos.Values.Text")
        '
        'chkEditorBiql
        '
        resources.ApplyResources(Me.chkEditorBiql, "chkEditorBiql")
        Me.chkEditorBiql.Name = "chkEditorBiql"
        Me.chkEditorBiql.Values.Text = resources.GetString("chkEditorBiql.Values.Text")
        '
        'pUsuarioInactivo
        '
        resources.ApplyResources(Me.pUsuarioInactivo, "pUsuarioInactivo")
        Me.pUsuarioInactivo.Controls.Add(Me.icoWarning)
        Me.pUsuarioInactivo.Controls.Add(Me.KryptonWrapLabel8)
        Me.pUsuarioInactivo.Name = "pUsuarioInactivo"
        Me.pUsuarioInactivo.StateCommon.Color1 = System.Drawing.Color.Transparent
        '
        'icoWarning
        '
        Me.icoWarning.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.icoWarning, "icoWarning")
        Me.icoWarning.Name = "icoWarning"
        Me.icoWarning.TabStop = False
        '
        'KryptonWrapLabel8
        '
        resources.ApplyResources(Me.KryptonWrapLabel8, "KryptonWrapLabel8")
        Me.KryptonWrapLabel8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.KryptonWrapLabel8.Name = "KryptonWrapLabel8"
        '
        'udRegistros
        '
        Me.udRegistros.Increment = New Decimal(New Integer() {10000, 0, 0, 0})
        resources.ApplyResources(Me.udRegistros, "udRegistros")
        Me.udRegistros.Maximum = New Decimal(New Integer() {3000000, 0, 0, 0})
        Me.udRegistros.Name = "udRegistros"
        '
        'udTimeout
        '
        resources.ApplyResources(Me.udTimeout, "udTimeout")
        Me.udTimeout.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.udTimeout.Name = "udTimeout"
        '
        'KryptonLabel2
        '
        resources.ApplyResources(Me.KryptonLabel2, "KryptonLabel2")
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Values.Text = resources.GetString("KryptonLabel2.Values.Text")
        '
        'KryptonLabel1
        '
        resources.ApplyResources(Me.KryptonLabel1, "KryptonLabel1")
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Values.Text = resources.GetString("KryptonLabel1.Values.Text")
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        Me.Label10.Values.Text = resources.GetString("Label10.Values.Text")
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        Me.Label8.Values.Text = resources.GetString("Label8.Values.Text")
        '
        'KryptonLabel3
        '
        resources.ApplyResources(Me.KryptonLabel3, "KryptonLabel3")
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Values.Text = resources.GetString("KryptonLabel3.Values.Text")
        '
        'txtFiltroDb
        '
        resources.ApplyResources(Me.txtFiltroDb, "txtFiltroDb")
        Me.txtFiltroDb.Name = "txtFiltroDb"
        '
        'FrmCatalogo
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "FrmCatalogo"
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        CType(Me.TabCatalogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabParametros, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabPermisos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPermisos.ResumeLayout(False)
        Me.TabPermisos.PerformLayout()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelPermisos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabAvanzado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAvanzado.ResumeLayout(False)
        Me.TabAvanzado.PerformLayout()
        CType(Me.pUsuarioInactivo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pUsuarioInactivo.ResumeLayout(False)
        CType(Me.icoWarning, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents icoWarning As System.Windows.Forms.PictureBox
    Private WithEvents TabControl1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Private WithEvents TabCatalogo As ComponentFactory.Krypton.Navigator.KryptonPage
    Private WithEvents TabPermisos As ComponentFactory.Krypton.Navigator.KryptonPage
    Private WithEvents KryptonWrapLabel1 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Private WithEvents txtPropietario As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents Label5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents PanelPermisos As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Private WithEvents TabAvanzado As ComponentFactory.Krypton.Navigator.KryptonPage
    Private WithEvents udRegistros As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Private WithEvents udTimeout As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Private WithEvents Label10 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents Label8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents pUsuarioInactivo As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Private WithEvents KryptonWrapLabel8 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents chkEditorBiql As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents btnPropietario As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents TabParametros As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkMostrarObjetosOcultos As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Private WithEvents KryptonWrapLabel2 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Private WithEvents txtFiltroTablas As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents txtFiltroDb As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel

End Class
End Namespace
