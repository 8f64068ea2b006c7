Namespace Catalogos
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAccion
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
    'Se puede modificar mediante el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAccion))
            Me.txtDescripcion = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
            Me.txtNombre = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
            Me.Label3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
            Me.Label1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
            Me.Label2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
            Me.txtCodigo = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
            Me.Label4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
            Me.Label5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
            Me.txtDescCorta = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
            Me.TabControl1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
            Me.TabUpdate = New ComponentFactory.Krypton.Navigator.KryptonPage()
            Me.TabInsert = New ComponentFactory.Krypton.Navigator.KryptonPage()
            Me.txtCodigoInsert = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
            Me.TabDelete = New ComponentFactory.Krypton.Navigator.KryptonPage()
            Me.txtCodigoDelete = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
            Me.KryptonListBox1 = New ComponentFactory.Krypton.Toolkit.KryptonListBox()
            CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.TabControl1.SuspendLayout()
            CType(Me.TabUpdate, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.TabUpdate.SuspendLayout()
            CType(Me.TabInsert, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.TabInsert.SuspendLayout()
            CType(Me.TabDelete, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.TabDelete.SuspendLayout()
            Me.SuspendLayout()
            '
            'txtDescripcion
            '
            resources.ApplyResources(Me.txtDescripcion, "txtDescripcion")
            Me.txtDescripcion.Name = "txtDescripcion"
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
            'txtCodigo
            '
            Me.txtCodigo.AcceptsReturn = True
            Me.txtCodigo.AllowDrop = True
            resources.ApplyResources(Me.txtCodigo, "txtCodigo")
            Me.txtCodigo.Name = "txtCodigo"
            '
            'Label4
            '
            resources.ApplyResources(Me.Label4, "Label4")
            Me.Label4.Name = "Label4"
            Me.Label4.Values.Text = resources.GetString("Label4.Values.Text")
            '
            'Label5
            '
            resources.ApplyResources(Me.Label5, "Label5")
            Me.Label5.Name = "Label5"
            Me.Label5.Values.Text = resources.GetString("Label5.Values.Text")
            '
            'txtDescCorta
            '
            Me.txtDescCorta.AllowDrop = True
            resources.ApplyResources(Me.txtDescCorta, "txtDescCorta")
            Me.txtDescCorta.Name = "txtDescCorta"
            '
            'TabControl1
            '
            resources.ApplyResources(Me.TabControl1, "TabControl1")
            Me.TabControl1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
            Me.TabControl1.Button.ContextButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
            Me.TabControl1.Name = "TabControl1"
            Me.TabControl1.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.BarTabGroup
            Me.TabControl1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.TabUpdate, Me.TabInsert, Me.TabDelete})
            Me.TabControl1.SelectedIndex = 0
            '
            'TabUpdate
            '
            Me.TabUpdate.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
            Me.TabUpdate.Controls.Add(Me.txtCodigo)
            Me.TabUpdate.Flags = 65534
            Me.TabUpdate.LastVisibleSet = True
            resources.ApplyResources(Me.TabUpdate, "TabUpdate")
            Me.TabUpdate.Name = "TabUpdate"
            Me.TabUpdate.UniqueName = "03A7BBEDB6E74418F99E172781BFD7F7"
            '
            'TabInsert
            '
            Me.TabInsert.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
            Me.TabInsert.Controls.Add(Me.txtCodigoInsert)
            Me.TabInsert.Flags = 65534
            Me.TabInsert.LastVisibleSet = True
            resources.ApplyResources(Me.TabInsert, "TabInsert")
            Me.TabInsert.Name = "TabInsert"
            Me.TabInsert.UniqueName = "857744F45A824A3736B40D0F62DAAE62"
            '
            'txtCodigoInsert
            '
            Me.txtCodigoInsert.AcceptsReturn = True
            Me.txtCodigoInsert.AllowDrop = True
            resources.ApplyResources(Me.txtCodigoInsert, "txtCodigoInsert")
            Me.txtCodigoInsert.Name = "txtCodigoInsert"
            '
            'TabDelete
            '
            Me.TabDelete.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
            Me.TabDelete.Controls.Add(Me.txtCodigoDelete)
            Me.TabDelete.Flags = 65534
            Me.TabDelete.LastVisibleSet = True
            resources.ApplyResources(Me.TabDelete, "TabDelete")
            Me.TabDelete.Name = "TabDelete"
            Me.TabDelete.UniqueName = "8A66FC1A608F4764B980397F89D4FA2C"
            '
            'txtCodigoDelete
            '
            Me.txtCodigoDelete.AcceptsReturn = True
            Me.txtCodigoDelete.AllowDrop = True
            resources.ApplyResources(Me.txtCodigoDelete, "txtCodigoDelete")
            Me.txtCodigoDelete.Name = "txtCodigoDelete"
            '
            'KryptonListBox1
            '
            resources.ApplyResources(Me.KryptonListBox1, "KryptonListBox1")
            Me.KryptonListBox1.Name = "KryptonListBox1"
            '
            'FrmAccion
            '
            resources.ApplyResources(Me, "$this")
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.Controls.Add(Me.KryptonListBox1)
            Me.Controls.Add(Me.TabControl1)
            Me.Controls.Add(Me.txtDescripcion)
            Me.Controls.Add(Me.txtDescCorta)
            Me.Controls.Add(Me.txtNombre)
            Me.Controls.Add(Me.Label4)
            Me.Controls.Add(Me.Label2)
            Me.Controls.Add(Me.Label5)
            Me.Controls.Add(Me.Label3)
            Me.Controls.Add(Me.Label1)
            Me.Name = "FrmAccion"
            CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
            Me.TabControl1.ResumeLayout(False)
            CType(Me.TabUpdate, System.ComponentModel.ISupportInitialize).EndInit()
            Me.TabUpdate.ResumeLayout(False)
            Me.TabUpdate.PerformLayout()
            CType(Me.TabInsert, System.ComponentModel.ISupportInitialize).EndInit()
            Me.TabInsert.ResumeLayout(False)
            Me.TabInsert.PerformLayout()
            CType(Me.TabDelete, System.ComponentModel.ISupportInitialize).EndInit()
            Me.TabDelete.ResumeLayout(False)
            Me.TabDelete.PerformLayout()
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End Sub
    Friend WithEvents txtDescripcion As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtNombre As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtCodigo As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDescCorta As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents TabControl1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents TabUpdate As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents TabInsert As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents txtCodigoInsert As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents TabDelete As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents txtCodigoDelete As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonListBox1 As ComponentFactory.Krypton.Toolkit.KryptonListBox
End Class
End Namespace
