Namespace Recursos
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmServidor
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmServidor))
        Me.TabControl1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.TabConexion = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.txtServidor = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnArchivo = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.btnTest = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.radioWindows = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.Label2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.radioOtros = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.Label9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtDatabase = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtPassword = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtUsuario = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.TabAvanzado = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.btnActualizarTablas = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.chkLocal = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.txtProveedor = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.CheckAutonombre = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.txtNombre = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.Label8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnConnString = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnTest2 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.checkAutoconnectionstring = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.Label7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtConnString = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        CType(Me.TabConexion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabConexion.SuspendLayout()
        CType(Me.TabAvanzado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAvanzado.SuspendLayout()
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
        Me.TabControl1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.TabConexion, Me.TabAvanzado})
        Me.TabControl1.SelectedIndex = 0
        '
        'TabConexion
        '
        Me.TabConexion.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabConexion.Controls.Add(Me.txtServidor)
        Me.TabConexion.Controls.Add(Me.btnTest)
        Me.TabConexion.Controls.Add(Me.radioWindows)
        Me.TabConexion.Controls.Add(Me.Label2)
        Me.TabConexion.Controls.Add(Me.Label3)
        Me.TabConexion.Controls.Add(Me.Label4)
        Me.TabConexion.Controls.Add(Me.radioOtros)
        Me.TabConexion.Controls.Add(Me.Label9)
        Me.TabConexion.Controls.Add(Me.txtDatabase)
        Me.TabConexion.Controls.Add(Me.txtPassword)
        Me.TabConexion.Controls.Add(Me.txtUsuario)
        Me.TabConexion.Flags = 65534
        Me.TabConexion.LastVisibleSet = True
        resources.ApplyResources(Me.TabConexion, "TabConexion")
        Me.TabConexion.Name = "TabConexion"
        Me.TabConexion.UniqueName = "BD0510A7E2DB4AFF03930F767DBB12E0"
        '
        'txtServidor
        '
        resources.ApplyResources(Me.txtServidor, "txtServidor")
        Me.txtServidor.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnArchivo})
        Me.txtServidor.Name = "txtServidor"
        '
        'btnArchivo
        '
        resources.ApplyResources(Me.btnArchivo, "btnArchivo")
        Me.btnArchivo.UniqueName = "7306DECD28E244096E901DDDEB43113F"
        '
        'btnTest
        '
        resources.ApplyResources(Me.btnTest, "btnTest")
        Me.btnTest.Name = "btnTest"
        Me.btnTest.Values.Text = resources.GetString("btnTest.Values.Text")
        '
        'radioWindows
        '
        resources.ApplyResources(Me.radioWindows, "radioWindows")
        Me.radioWindows.Name = "radioWindows"
        Me.radioWindows.Values.Text = resources.GetString("radioWindows.Values.Text")
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.Label2.Values.Text = resources.GetString("Label2.Values.Text")
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.Label3.Values.Text = resources.GetString("Label3.Values.Text")
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.Label4.Values.Text = resources.GetString("Label4.Values.Text")
        '
        'radioOtros
        '
        resources.ApplyResources(Me.radioOtros, "radioOtros")
        Me.radioOtros.Name = "radioOtros"
        Me.radioOtros.Values.Text = resources.GetString("radioOtros.Values.Text")
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        Me.Label9.Values.Text = resources.GetString("Label9.Values.Text")
        '
        'txtDatabase
        '
        resources.ApplyResources(Me.txtDatabase, "txtDatabase")
        Me.txtDatabase.Name = "txtDatabase"
        '
        'txtPassword
        '
        resources.ApplyResources(Me.txtPassword, "txtPassword")
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.UseSystemPasswordChar = True
        '
        'txtUsuario
        '
        resources.ApplyResources(Me.txtUsuario, "txtUsuario")
        Me.txtUsuario.Name = "txtUsuario"
        '
        'TabAvanzado
        '
        Me.TabAvanzado.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabAvanzado.Controls.Add(Me.btnActualizarTablas)
        Me.TabAvanzado.Controls.Add(Me.chkLocal)
        Me.TabAvanzado.Controls.Add(Me.txtProveedor)
        Me.TabAvanzado.Controls.Add(Me.KryptonLabel1)
        Me.TabAvanzado.Controls.Add(Me.CheckAutonombre)
        Me.TabAvanzado.Controls.Add(Me.txtNombre)
        Me.TabAvanzado.Controls.Add(Me.Label8)
        Me.TabAvanzado.Controls.Add(Me.btnConnString)
        Me.TabAvanzado.Controls.Add(Me.btnTest2)
        Me.TabAvanzado.Controls.Add(Me.checkAutoconnectionstring)
        Me.TabAvanzado.Controls.Add(Me.Label7)
        Me.TabAvanzado.Controls.Add(Me.txtConnString)
        Me.TabAvanzado.Flags = 65534
        Me.TabAvanzado.LastVisibleSet = True
        resources.ApplyResources(Me.TabAvanzado, "TabAvanzado")
        Me.TabAvanzado.Name = "TabAvanzado"
        Me.TabAvanzado.UniqueName = "373FFB53913E4C51C48E1351D38ED87F"
        '
        'btnActualizarTablas
        '
        resources.ApplyResources(Me.btnActualizarTablas, "btnActualizarTablas")
        Me.btnActualizarTablas.Name = "btnActualizarTablas"
        Me.btnActualizarTablas.Values.Text = resources.GetString("btnActualizarTablas.Values.Text")
        '
        'chkLocal
        '
        resources.ApplyResources(Me.chkLocal, "chkLocal")
        Me.chkLocal.Name = "chkLocal"
        Me.chkLocal.Values.Text = resources.GetString("chkLocal.Values.Text")
        '
        'txtProveedor
        '
        resources.ApplyResources(Me.txtProveedor, "txtProveedor")
        Me.txtProveedor.Name = "txtProveedor"
        Me.txtProveedor.ReadOnly = True
        '
        'KryptonLabel1
        '
        resources.ApplyResources(Me.KryptonLabel1, "KryptonLabel1")
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Values.Text = resources.GetString("KryptonLabel1.Values.Text")
        '
        'CheckAutonombre
        '
        resources.ApplyResources(Me.CheckAutonombre, "CheckAutonombre")
        Me.CheckAutonombre.Name = "CheckAutonombre"
        Me.CheckAutonombre.Values.Text = resources.GetString("CheckAutonombre.Values.Text")
        '
        'txtNombre
        '
        resources.ApplyResources(Me.txtNombre, "txtNombre")
        Me.txtNombre.Name = "txtNombre"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        Me.Label8.Values.Text = resources.GetString("Label8.Values.Text")
        '
        'btnConnString
        '
        resources.ApplyResources(Me.btnConnString, "btnConnString")
        Me.btnConnString.Name = "btnConnString"
        Me.btnConnString.Values.Text = resources.GetString("btnConnString.Values.Text")
        '
        'btnTest2
        '
        resources.ApplyResources(Me.btnTest2, "btnTest2")
        Me.btnTest2.Name = "btnTest2"
        Me.btnTest2.Values.Text = resources.GetString("btnTest2.Values.Text")
        '
        'checkAutoconnectionstring
        '
        resources.ApplyResources(Me.checkAutoconnectionstring, "checkAutoconnectionstring")
        Me.checkAutoconnectionstring.Name = "checkAutoconnectionstring"
        Me.checkAutoconnectionstring.Values.Text = resources.GetString("checkAutoconnectionstring.Values.Text")
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        Me.Label7.Values.Text = resources.GetString("Label7.Values.Text")
        '
        'txtConnString
        '
        resources.ApplyResources(Me.txtConnString, "txtConnString")
        Me.txtConnString.Name = "txtConnString"
        '
        'FrmServidor
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "FrmServidor"
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        CType(Me.TabConexion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabConexion.ResumeLayout(False)
        Me.TabConexion.PerformLayout()
        CType(Me.TabAvanzado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAvanzado.ResumeLayout(False)
        Me.TabAvanzado.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents TabConexion As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents TabAvanzado As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents txtServidor As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btnTest As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents radioWindows As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents Label2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents radioOtros As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents Label9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDatabase As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtPassword As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtUsuario As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents CheckAutonombre As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents txtNombre As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnTest2 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents checkAutoconnectionstring As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents Label7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtConnString As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents chkLocal As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents btnActualizarTablas As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnArchivo As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents txtProveedor As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnConnString As ComponentFactory.Krypton.Toolkit.KryptonButton

End Class
End Namespace
