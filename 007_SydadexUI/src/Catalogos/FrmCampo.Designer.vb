Namespace Catalogos
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCampo
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCampo))
        Me.Label1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtNombre = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.Label3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtNombreTabla = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.Label4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtEscala = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.Label5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtPrecision = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.Label6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtTipoDato = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.Panel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.cboFunAgr = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.chkID = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkCodigo = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkDescripción = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkIndicador = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.Label2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtLongitud = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.TabControl1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.TabPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.TabPage2 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.LOVList = New ComponentFactory.Krypton.Toolkit.KryptonListBox()
        Me.btnActualizarLOV = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.chkLOV = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        CType(Me.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.cboFunAgr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        CType(Me.TabPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        CType(Me.TabPage2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.Label1.Values.Text = resources.GetString("Label1.Values.Text")
        '
        'txtNombre
        '
        resources.ApplyResources(Me.txtNombre, "txtNombre")
        Me.txtNombre.Name = "txtNombre"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.Label3.Values.Text = resources.GetString("Label3.Values.Text")
        '
        'txtNombreTabla
        '
        resources.ApplyResources(Me.txtNombreTabla, "txtNombreTabla")
        Me.txtNombreTabla.Name = "txtNombreTabla"
        Me.txtNombreTabla.ReadOnly = True
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.Label4.Values.Text = resources.GetString("Label4.Values.Text")
        '
        'txtEscala
        '
        resources.ApplyResources(Me.txtEscala, "txtEscala")
        Me.txtEscala.Name = "txtEscala"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        Me.Label5.Values.Text = resources.GetString("Label5.Values.Text")
        '
        'txtPrecision
        '
        resources.ApplyResources(Me.txtPrecision, "txtPrecision")
        Me.txtPrecision.Name = "txtPrecision"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        Me.Label6.Values.Text = resources.GetString("Label6.Values.Text")
        '
        'txtTipoDato
        '
        resources.ApplyResources(Me.txtTipoDato, "txtTipoDato")
        Me.txtTipoDato.Name = "txtTipoDato"
        Me.txtTipoDato.ReadOnly = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cboFunAgr)
        Me.Panel1.Controls.Add(Me.chkID)
        Me.Panel1.Controls.Add(Me.chkCodigo)
        Me.Panel1.Controls.Add(Me.chkDescripción)
        Me.Panel1.Controls.Add(Me.chkIndicador)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'cboFunAgr
        '
        Me.cboFunAgr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFunAgr.DropDownWidth = 112
        resources.ApplyResources(Me.cboFunAgr, "cboFunAgr")
        Me.cboFunAgr.Name = "cboFunAgr"
        '
        'chkID
        '
        resources.ApplyResources(Me.chkID, "chkID")
        Me.chkID.Name = "chkID"
        Me.chkID.Values.Text = resources.GetString("chkID.Values.Text")
        '
        'chkCodigo
        '
        resources.ApplyResources(Me.chkCodigo, "chkCodigo")
        Me.chkCodigo.Name = "chkCodigo"
        Me.chkCodigo.Values.Text = resources.GetString("chkCodigo.Values.Text")
        '
        'chkDescripción
        '
        resources.ApplyResources(Me.chkDescripción, "chkDescripción")
        Me.chkDescripción.Name = "chkDescripción"
        Me.chkDescripción.Values.Text = resources.GetString("chkDescripción.Values.Text")
        '
        'chkIndicador
        '
        resources.ApplyResources(Me.chkIndicador, "chkIndicador")
        Me.chkIndicador.Name = "chkIndicador"
        Me.chkIndicador.Values.Text = resources.GetString("chkIndicador.Values.Text")
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.Label2.Values.Text = resources.GetString("Label2.Values.Text")
        '
        'txtLongitud
        '
        resources.ApplyResources(Me.txtLongitud, "txtLongitud")
        Me.txtLongitud.Name = "txtLongitud"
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
        Me.TabControl1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.TabPage1, Me.TabPage2})
        Me.TabControl1.SelectedIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Controls.Add(Me.txtTipoDato)
        Me.TabPage1.Controls.Add(Me.txtNombre)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.txtPrecision)
        Me.TabPage1.Controls.Add(Me.txtNombreTabla)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.txtEscala)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.txtLongitud)
        Me.TabPage1.Flags = 65534
        Me.TabPage1.LastVisibleSet = True
        Me.TabPage1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.TabPage1.Name = "TabPage1"
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.UniqueName = "C76FF768F7834DEBECADF772111490E8"
        '
        'TabPage2
        '
        Me.TabPage2.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabPage2.Controls.Add(Me.LOVList)
        Me.TabPage2.Controls.Add(Me.btnActualizarLOV)
        Me.TabPage2.Controls.Add(Me.chkLOV)
        Me.TabPage2.Flags = 65534
        Me.TabPage2.LastVisibleSet = True
        Me.TabPage2.MinimumSize = New System.Drawing.Size(50, 50)
        Me.TabPage2.Name = "TabPage2"
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.UniqueName = "D15134C691E54FE31B929A46351EBE91"
        '
        'LOVList
        '
        resources.ApplyResources(Me.LOVList, "LOVList")
        Me.LOVList.FormattingEnabled = True
        Me.LOVList.Name = "LOVList"
        '
        'btnActualizarLOV
        '
        resources.ApplyResources(Me.btnActualizarLOV, "btnActualizarLOV")
        Me.btnActualizarLOV.Name = "btnActualizarLOV"
        Me.btnActualizarLOV.Values.Text = resources.GetString("btnActualizarLOV.Values.Text")
        '
        'chkLOV
        '
        resources.ApplyResources(Me.chkLOV, "chkLOV")
        Me.chkLOV.Name = "chkLOV"
        Me.chkLOV.Values.Text = resources.GetString("chkLOV.Values.Text")
        '
        'FrmCampo
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "FrmCampo"
        CType(Me.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.cboFunAgr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        CType(Me.TabPage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.TabPage2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtNombreTabla As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtEscala As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtPrecision As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtNombre As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtTipoDato As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Panel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents chkID As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkCodigo As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkDescripción As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkIndicador As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents Label2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtLongitud As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents TabControl1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents TabPage1 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents TabPage2 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents LOVList As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Friend WithEvents btnActualizarLOV As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents chkLOV As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cboFunAgr As ComponentFactory.Krypton.Toolkit.KryptonComboBox
End Class
End Namespace
