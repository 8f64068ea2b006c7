Namespace Comun
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAcercaDe
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAcercaDe))
        Me.TextBoxDescription = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.OKButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox()
        Me.LabelProductName = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.LabelVersion = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.LabelCopyright = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.LabelCompanyName = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lnkProxy = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.lblInfoProxy = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TextBoxDescription
        '
        resources.ApplyResources(Me.TextBoxDescription, "TextBoxDescription")
        Me.TextBoxDescription.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TextBoxDescription.Name = "TextBoxDescription"
        Me.TextBoxDescription.ReadOnly = True
        Me.TextBoxDescription.StateCommon.Content.Font = New System.Drawing.Font("Consolas", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxDescription.TabStop = False
        '
        'OKButton
        '
        resources.ApplyResources(Me.OKButton, "OKButton")
        Me.OKButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.OKButton.Name = "OKButton"
        Me.OKButton.Values.Text = resources.GetString("OKButton.Values.Text")
        '
        'LogoPictureBox
        '
        resources.ApplyResources(Me.LogoPictureBox, "LogoPictureBox")
        Me.LogoPictureBox.Name = "LogoPictureBox"
        Me.LogoPictureBox.TabStop = False
        '
        'LabelProductName
        '
        resources.ApplyResources(Me.LabelProductName, "LabelProductName")
        Me.LabelProductName.Name = "LabelProductName"
        Me.LabelProductName.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelProductName.Values.Text = resources.GetString("LabelProductName.Values.Text")
        '
        'LabelVersion
        '
        resources.ApplyResources(Me.LabelVersion, "LabelVersion")
        Me.LabelVersion.Name = "LabelVersion"
        Me.LabelVersion.Values.Text = resources.GetString("LabelVersion.Values.Text")
        '
        'LabelCopyright
        '
        resources.ApplyResources(Me.LabelCopyright, "LabelCopyright")
        Me.LabelCopyright.Name = "LabelCopyright"
        Me.LabelCopyright.Values.Text = resources.GetString("LabelCopyright.Values.Text")
        '
        'LabelCompanyName
        '
        resources.ApplyResources(Me.LabelCompanyName, "LabelCompanyName")
        Me.LabelCompanyName.Name = "LabelCompanyName"
        Me.LabelCompanyName.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCompanyName.Values.Text = resources.GetString("LabelCompanyName.Values.Text")
        '
        'KryptonLabel1
        '
        resources.ApplyResources(Me.KryptonLabel1, "KryptonLabel1")
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Values.Text = resources.GetString("KryptonLabel1.Values.Text")
        '
        'lnkProxy
        '
        resources.ApplyResources(Me.lnkProxy, "lnkProxy")
        Me.lnkProxy.Name = "lnkProxy"
        Me.lnkProxy.Values.Text = resources.GetString("lnkProxy.Values.Text")
        '
        'lblInfoProxy
        '
        resources.ApplyResources(Me.lblInfoProxy, "lblInfoProxy")
        Me.lblInfoProxy.Name = "lblInfoProxy"
        Me.lblInfoProxy.Values.Text = resources.GetString("lblInfoProxy.Values.Text")
        '
        'FrmAcercaDe
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.lnkProxy)
        Me.Controls.Add(Me.lblInfoProxy)
        Me.Controls.Add(Me.KryptonLabel1)
        Me.Controls.Add(Me.LabelCompanyName)
        Me.Controls.Add(Me.LabelCopyright)
        Me.Controls.Add(Me.LabelVersion)
        Me.Controls.Add(Me.LabelProductName)
        Me.Controls.Add(Me.LogoPictureBox)
        Me.Controls.Add(Me.OKButton)
        Me.Controls.Add(Me.TextBoxDescription)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAcercaDe"
        Me.ShowInTaskbar = False
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBoxDescription As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents OKButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents LogoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents LabelProductName As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents LabelVersion As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents LabelCopyright As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents LabelCompanyName As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lnkProxy As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents lblInfoProxy As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
End Namespace
