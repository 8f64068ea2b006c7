Namespace Catalogos
Partial Class FrmHojaCatalogo
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtCatalogo As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDescripcion As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents chkColorear As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkRegistros As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
Friend WithEvents chkMostrarIconos As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmHojaCatalogo))
        Me.Label1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtCatalogo = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.Label2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtDescripcion = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.chkMostrarIconos = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkColorear = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkRegistros = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.Label1.Values.Text = resources.GetString("Label1.Values.Text")
        '
        'txtCatalogo
        '
        resources.ApplyResources(Me.txtCatalogo, "txtCatalogo")
        Me.txtCatalogo.Name = "txtCatalogo"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.Label2.Values.Text = resources.GetString("Label2.Values.Text")
        '
        'txtDescripcion
        '
        resources.ApplyResources(Me.txtDescripcion, "txtDescripcion")
        Me.txtDescripcion.Name = "txtDescripcion"
        '
        'chkMostrarIconos
        '
        resources.ApplyResources(Me.chkMostrarIconos, "chkMostrarIconos")
        Me.chkMostrarIconos.Name = "chkMostrarIconos"
        Me.chkMostrarIconos.Values.Text = resources.GetString("chkMostrarIconos.Values.Text")
        '
        'chkColorear
        '
        resources.ApplyResources(Me.chkColorear, "chkColorear")
        Me.chkColorear.Name = "chkColorear"
        Me.chkColorear.Values.Text = resources.GetString("chkColorear.Values.Text")
        '
        'chkRegistros
        '
        resources.ApplyResources(Me.chkRegistros, "chkRegistros")
        Me.chkRegistros.Name = "chkRegistros"
        Me.chkRegistros.Values.Text = resources.GetString("chkRegistros.Values.Text")
        '
        'FrmHojaCatalogo
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.chkRegistros)
        Me.Controls.Add(Me.chkColorear)
        Me.Controls.Add(Me.chkMostrarIconos)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtCatalogo)
        Me.Controls.Add(Me.Label1)
        Me.Name = "FrmHojaCatalogo"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
