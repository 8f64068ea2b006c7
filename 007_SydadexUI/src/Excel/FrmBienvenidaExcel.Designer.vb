Namespace Excel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmBienvenidaExcel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmBienvenidaExcel))
        Me.btnLocal = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnServidor = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonWrapLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.PanelInferior = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonBorderEdge1 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.btnCancelar = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnNuevo = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        CType(Me.PanelInferior, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelInferior.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnLocal
        '
        Me.btnLocal.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Command
        resources.ApplyResources(Me.btnLocal, "btnLocal")
        Me.btnLocal.Name = "btnLocal"
        Me.btnLocal.Values.Image = CType(resources.GetObject("btnLocal.Values.Image"), System.Drawing.Image)
        Me.btnLocal.Values.Text = resources.GetString("btnLocal.Values.Text")
        '
        'btnServidor
        '
        Me.btnServidor.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Command
        resources.ApplyResources(Me.btnServidor, "btnServidor")
        Me.btnServidor.Name = "btnServidor"
        Me.btnServidor.Values.Image = CType(resources.GetObject("btnServidor.Values.Image"), System.Drawing.Image)
        Me.btnServidor.Values.Text = resources.GetString("btnServidor.Values.Text")
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.KryptonWrapLabel2)
        Me.KryptonPanel1.Controls.Add(Me.PanelInferior)
        Me.KryptonPanel1.Controls.Add(Me.btnNuevo)
        Me.KryptonPanel1.Controls.Add(Me.btnServidor)
        Me.KryptonPanel1.Controls.Add(Me.btnLocal)
        resources.ApplyResources(Me.KryptonPanel1, "KryptonPanel1")
        Me.KryptonPanel1.Name = "KryptonPanel1"
        '
        'KryptonWrapLabel2
        '
        resources.ApplyResources(Me.KryptonWrapLabel2, "KryptonWrapLabel2")
        Me.KryptonWrapLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.KryptonWrapLabel2.Name = "KryptonWrapLabel2"
        '
        'PanelInferior
        '
        Me.PanelInferior.Controls.Add(Me.KryptonBorderEdge1)
        Me.PanelInferior.Controls.Add(Me.btnCancelar)
        resources.ApplyResources(Me.PanelInferior, "PanelInferior")
        Me.PanelInferior.Name = "PanelInferior"
        Me.PanelInferior.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        '
        'KryptonBorderEdge1
        '
        resources.ApplyResources(Me.KryptonBorderEdge1, "KryptonBorderEdge1")
        Me.KryptonBorderEdge1.Name = "KryptonBorderEdge1"
        '
        'btnCancelar
        '
        resources.ApplyResources(Me.btnCancelar, "btnCancelar")
        Me.btnCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Values.Text = resources.GetString("btnCancelar.Values.Text")
        '
        'btnNuevo
        '
        Me.btnNuevo.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Command
        resources.ApplyResources(Me.btnNuevo, "btnNuevo")
        Me.btnNuevo.Name = "btnNuevo"
        Me.btnNuevo.Values.Image = CType(resources.GetObject("btnNuevo.Values.Image"), System.Drawing.Image)
        Me.btnNuevo.Values.Text = resources.GetString("btnNuevo.Values.Text")
        '
        'FrmBienvenidaExcel
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.KryptonPanel1)
        Me.Name = "FrmBienvenidaExcel"
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        CType(Me.PanelInferior, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelInferior.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnLocal As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnServidor As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents PanelInferior As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonBorderEdge1 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents btnCancelar As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonWrapLabel2 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents btnNuevo As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
End Namespace
