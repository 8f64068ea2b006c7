Namespace Recursos
Partial Class FrmTipoDato
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ' NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    ' Se puede modificar usando el Diseñador de Windows Forms.  
    ' No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTipoDato))
        Me.Label1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtNombre = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.chkLongitud = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CheckPrecision = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.ComboTipoBNG = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.Label2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chkEscala = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        CType(Me.ComboTipoBNG, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'chkLongitud
        '
        resources.ApplyResources(Me.chkLongitud, "chkLongitud")
        Me.chkLongitud.Name = "chkLongitud"
        Me.chkLongitud.Values.Text = resources.GetString("chkLongitud.Values.Text")
        '
        'CheckPrecision
        '
        resources.ApplyResources(Me.CheckPrecision, "CheckPrecision")
        Me.CheckPrecision.Name = "CheckPrecision"
        Me.CheckPrecision.Values.Text = resources.GetString("CheckPrecision.Values.Text")
        '
        'ComboTipoBNG
        '
        Me.ComboTipoBNG.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTipoBNG.DropDownWidth = 255
        resources.ApplyResources(Me.ComboTipoBNG, "ComboTipoBNG")
        Me.ComboTipoBNG.Name = "ComboTipoBNG"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.Label2.Values.Text = resources.GetString("Label2.Values.Text")
        '
        'chkEscala
        '
        resources.ApplyResources(Me.chkEscala, "chkEscala")
        Me.chkEscala.Name = "chkEscala"
        Me.chkEscala.Values.Text = resources.GetString("chkEscala.Values.Text")
        '
        'FrmTipoDato
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.ComboTipoBNG)
        Me.Controls.Add(Me.chkLongitud)
        Me.Controls.Add(Me.txtNombre)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkEscala)
        Me.Controls.Add(Me.CheckPrecision)
        Me.Controls.Add(Me.Label2)
        Me.Name = "FrmTipoDato"
        CType(Me.ComboTipoBNG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtNombre As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents chkLongitud As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CheckPrecision As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ComboTipoBNG As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents chkEscala As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents Label2 As ComponentFactory.Krypton.Toolkit.KryptonLabel

End Class
End Namespace
