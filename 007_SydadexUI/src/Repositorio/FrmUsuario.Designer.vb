Namespace Repositorio
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmUsuario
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmUsuario))
        Me.TabControl1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.TabDefinicion = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.pUsuarioInactivo = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.icoWarning = New System.Windows.Forms.PictureBox()
        Me.txtAviso = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.CheckPermitirNulo = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CheckDebeCambiar = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.RadioBNG = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.txtConfirmarPassword = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtPassword = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblConfirmarContrasenya = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblContasenya = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.RadioWin = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.txtDescripción = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnSeleccionarUsuario = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtNombre = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.Label3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblNombre = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TabTipoUsuario = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.GroupBox3 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.KryptonWrapLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.txtElementoPredetemrinado = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnAplicacionPredeterminada = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.Label7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GroupBox1 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.IcoTipoUsuario = New System.Windows.Forms.PictureBox()
        Me.CheckUsuarioDeshabilitado = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.LabelInfoUsuario = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.KryptonWrapLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.RadioAdministrador = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.RadioDisenador = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.RadioUsuario = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        CType(Me.TabDefinicion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDefinicion.SuspendLayout()
        CType(Me.pUsuarioInactivo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pUsuarioInactivo.SuspendLayout()
        CType(Me.icoWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabTipoUsuario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabTipoUsuario.SuspendLayout()
        CType(Me.GroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBox3.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.Panel.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.GroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBox1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.Panel.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.IcoTipoUsuario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Bar.BarOrientation = ComponentFactory.Krypton.Toolkit.VisualOrientation.Left
        Me.TabControl1.Bar.ItemOrientation = ComponentFactory.Krypton.Toolkit.ButtonOrientation.FixedTop
        Me.TabControl1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.TabControl1.Button.ContextButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.TabDefinicion, Me.TabTipoUsuario})
        Me.TabControl1.SelectedIndex = 1
        '
        'TabDefinicion
        '
        Me.TabDefinicion.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabDefinicion.Controls.Add(Me.pUsuarioInactivo)
        Me.TabDefinicion.Controls.Add(Me.CheckPermitirNulo)
        Me.TabDefinicion.Controls.Add(Me.CheckDebeCambiar)
        Me.TabDefinicion.Controls.Add(Me.RadioBNG)
        Me.TabDefinicion.Controls.Add(Me.txtConfirmarPassword)
        Me.TabDefinicion.Controls.Add(Me.txtPassword)
        Me.TabDefinicion.Controls.Add(Me.lblConfirmarContrasenya)
        Me.TabDefinicion.Controls.Add(Me.lblContasenya)
        Me.TabDefinicion.Controls.Add(Me.RadioWin)
        Me.TabDefinicion.Controls.Add(Me.txtDescripción)
        Me.TabDefinicion.Controls.Add(Me.btnSeleccionarUsuario)
        Me.TabDefinicion.Controls.Add(Me.txtNombre)
        Me.TabDefinicion.Controls.Add(Me.Label3)
        Me.TabDefinicion.Controls.Add(Me.lblNombre)
        Me.TabDefinicion.Flags = 65534
        Me.TabDefinicion.LastVisibleSet = True
        resources.ApplyResources(Me.TabDefinicion, "TabDefinicion")
        Me.TabDefinicion.Name = "TabDefinicion"
        Me.TabDefinicion.UniqueName = "12C1E8B270F34C79D48E59F0BA479C92"
        '
        'pUsuarioInactivo
        '
        resources.ApplyResources(Me.pUsuarioInactivo, "pUsuarioInactivo")
        Me.pUsuarioInactivo.Controls.Add(Me.icoWarning)
        Me.pUsuarioInactivo.Controls.Add(Me.txtAviso)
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
        'txtAviso
        '
        resources.ApplyResources(Me.txtAviso, "txtAviso")
        Me.txtAviso.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.txtAviso.Name = "txtAviso"
        '
        'CheckPermitirNulo
        '
        resources.ApplyResources(Me.CheckPermitirNulo, "CheckPermitirNulo")
        Me.CheckPermitirNulo.Name = "CheckPermitirNulo"
        Me.CheckPermitirNulo.Values.Text = resources.GetString("CheckPermitirNulo.Values.Text")
        '
        'CheckDebeCambiar
        '
        resources.ApplyResources(Me.CheckDebeCambiar, "CheckDebeCambiar")
        Me.CheckDebeCambiar.Name = "CheckDebeCambiar"
        Me.CheckDebeCambiar.Values.Text = resources.GetString("CheckDebeCambiar.Values.Text")
        '
        'RadioBNG
        '
        resources.ApplyResources(Me.RadioBNG, "RadioBNG")
        Me.RadioBNG.Name = "RadioBNG"
        Me.RadioBNG.Values.Text = resources.GetString("RadioBNG.Values.Text")
        '
        'txtConfirmarPassword
        '
        resources.ApplyResources(Me.txtConfirmarPassword, "txtConfirmarPassword")
        Me.txtConfirmarPassword.Name = "txtConfirmarPassword"
        '
        'txtPassword
        '
        resources.ApplyResources(Me.txtPassword, "txtPassword")
        Me.txtPassword.Name = "txtPassword"
        '
        'lblConfirmarContrasenya
        '
        resources.ApplyResources(Me.lblConfirmarContrasenya, "lblConfirmarContrasenya")
        Me.lblConfirmarContrasenya.Name = "lblConfirmarContrasenya"
        Me.lblConfirmarContrasenya.Values.Text = resources.GetString("lblConfirmarContrasenya.Values.Text")
        '
        'lblContasenya
        '
        resources.ApplyResources(Me.lblContasenya, "lblContasenya")
        Me.lblContasenya.Name = "lblContasenya"
        Me.lblContasenya.Values.Text = resources.GetString("lblContasenya.Values.Text")
        '
        'RadioWin
        '
        resources.ApplyResources(Me.RadioWin, "RadioWin")
        Me.RadioWin.Name = "RadioWin"
        Me.RadioWin.Values.Text = resources.GetString("RadioWin.Values.Text")
        '
        'txtDescripción
        '
        resources.ApplyResources(Me.txtDescripción, "txtDescripción")
        Me.txtDescripción.Name = "txtDescripción"
        '
        'btnSeleccionarUsuario
        '
        resources.ApplyResources(Me.btnSeleccionarUsuario, "btnSeleccionarUsuario")
        Me.btnSeleccionarUsuario.Name = "btnSeleccionarUsuario"
        Me.btnSeleccionarUsuario.Values.Text = resources.GetString("btnSeleccionarUsuario.Values.Text")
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
        'lblNombre
        '
        resources.ApplyResources(Me.lblNombre, "lblNombre")
        Me.lblNombre.Name = "lblNombre"
        Me.lblNombre.Values.Text = resources.GetString("lblNombre.Values.Text")
        '
        'TabTipoUsuario
        '
        Me.TabTipoUsuario.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabTipoUsuario.Controls.Add(Me.GroupBox3)
        Me.TabTipoUsuario.Controls.Add(Me.GroupBox1)
        Me.TabTipoUsuario.Flags = 65534
        Me.TabTipoUsuario.LastVisibleSet = True
        resources.ApplyResources(Me.TabTipoUsuario, "TabTipoUsuario")
        Me.TabTipoUsuario.Name = "TabTipoUsuario"
        Me.TabTipoUsuario.UniqueName = "CDA874B4057A47EA729B3C5DFE2E0CD2"
        '
        'GroupBox3
        '
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Panel.Controls.Add(Me.KryptonWrapLabel2)
        Me.GroupBox3.Panel.Controls.Add(Me.txtElementoPredetemrinado)
        Me.GroupBox3.Panel.Controls.Add(Me.Label7)
        Me.GroupBox3.Values.Heading = resources.GetString("GroupBox3.Values.Heading")
        '
        'KryptonWrapLabel2
        '
        resources.ApplyResources(Me.KryptonWrapLabel2, "KryptonWrapLabel2")
        Me.KryptonWrapLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.KryptonWrapLabel2.Name = "KryptonWrapLabel2"
        '
        'txtElementoPredetemrinado
        '
        resources.ApplyResources(Me.txtElementoPredetemrinado, "txtElementoPredetemrinado")
        Me.txtElementoPredetemrinado.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnAplicacionPredeterminada})
        Me.txtElementoPredetemrinado.Name = "txtElementoPredetemrinado"
        Me.txtElementoPredetemrinado.ReadOnly = True
        Me.txtElementoPredetemrinado.TabStop = False
        '
        'btnAplicacionPredeterminada
        '
        Me.btnAplicacionPredeterminada.Image = My.Resources.Resources.btnEdit
        Me.btnAplicacionPredeterminada.UniqueName = "578D77869C75423392BDC62CA66A69F3"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        Me.Label7.Values.Text = resources.GetString("Label7.Values.Text")
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Panel.Controls.Add(Me.IcoTipoUsuario)
        Me.GroupBox1.Panel.Controls.Add(Me.CheckUsuarioDeshabilitado)
        Me.GroupBox1.Panel.Controls.Add(Me.LabelInfoUsuario)
        Me.GroupBox1.Panel.Controls.Add(Me.KryptonWrapLabel1)
        Me.GroupBox1.Panel.Controls.Add(Me.RadioAdministrador)
        Me.GroupBox1.Panel.Controls.Add(Me.RadioDisenador)
        Me.GroupBox1.Panel.Controls.Add(Me.RadioUsuario)
        Me.GroupBox1.Values.Heading = resources.GetString("GroupBox1.Values.Heading")
        '
        'IcoTipoUsuario
        '
        Me.IcoTipoUsuario.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.IcoTipoUsuario, "IcoTipoUsuario")
        Me.IcoTipoUsuario.Name = "IcoTipoUsuario"
        Me.IcoTipoUsuario.TabStop = False
        '
        'CheckUsuarioDeshabilitado
        '
        resources.ApplyResources(Me.CheckUsuarioDeshabilitado, "CheckUsuarioDeshabilitado")
        Me.CheckUsuarioDeshabilitado.Name = "CheckUsuarioDeshabilitado"
        Me.CheckUsuarioDeshabilitado.Values.Text = resources.GetString("CheckUsuarioDeshabilitado.Values.Text")
        '
        'LabelInfoUsuario
        '
        resources.ApplyResources(Me.LabelInfoUsuario, "LabelInfoUsuario")
        Me.LabelInfoUsuario.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LabelInfoUsuario.Name = "LabelInfoUsuario"
        '
        'KryptonWrapLabel1
        '
        resources.ApplyResources(Me.KryptonWrapLabel1, "KryptonWrapLabel1")
        Me.KryptonWrapLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.KryptonWrapLabel1.Name = "KryptonWrapLabel1"
        '
        'RadioAdministrador
        '
        resources.ApplyResources(Me.RadioAdministrador, "RadioAdministrador")
        Me.RadioAdministrador.Name = "RadioAdministrador"
        Me.RadioAdministrador.Values.Text = resources.GetString("RadioAdministrador.Values.Text")
        '
        'RadioDisenador
        '
        resources.ApplyResources(Me.RadioDisenador, "RadioDisenador")
        Me.RadioDisenador.Name = "RadioDisenador"
        Me.RadioDisenador.Values.Text = resources.GetString("RadioDisenador.Values.Text")
        '
        'RadioUsuario
        '
        resources.ApplyResources(Me.RadioUsuario, "RadioUsuario")
        Me.RadioUsuario.Name = "RadioUsuario"
        Me.RadioUsuario.Values.Text = resources.GetString("RadioUsuario.Values.Text")
        '
        'FrmUsuario
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "FrmUsuario"
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        CType(Me.TabDefinicion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDefinicion.ResumeLayout(False)
        Me.TabDefinicion.PerformLayout()
        CType(Me.pUsuarioInactivo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pUsuarioInactivo.ResumeLayout(False)
        CType(Me.icoWarning, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabTipoUsuario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabTipoUsuario.ResumeLayout(False)
        CType(Me.GroupBox3.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.Panel.ResumeLayout(False)
        Me.GroupBox3.Panel.PerformLayout()
        CType(Me.GroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.GroupBox1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.Panel.ResumeLayout(False)
        Me.GroupBox1.Panel.PerformLayout()
        CType(Me.GroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.IcoTipoUsuario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents TabDefinicion As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents TabTipoUsuario As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents txtDescripción As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtNombre As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents CheckDebeCambiar As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents lblContasenya As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtPassword As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtConfirmarPassword As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblConfirmarContrasenya As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents CheckPermitirNulo As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents Label3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblNombre As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents RadioUsuario As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents RadioAdministrador As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents GroupBox3 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents txtElementoPredetemrinado As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GroupBox1 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents btnSeleccionarUsuario As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents RadioWin As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents RadioBNG As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents RadioDisenador As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonWrapLabel2 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents LabelInfoUsuario As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents KryptonWrapLabel1 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents pUsuarioInactivo As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents txtAviso As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents icoWarning As System.Windows.Forms.PictureBox
    Friend WithEvents CheckUsuarioDeshabilitado As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents btnAplicacionPredeterminada As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents IcoTipoUsuario As System.Windows.Forms.PictureBox

End Class
End Namespace
