Namespace Controles
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BingoListAdmin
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BingoListAdmin))
        Me.KryptonHeader1 = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.btnNuevo = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.KryptonListBox1 = New ComponentFactory.Krypton.Toolkit.KryptonListBox()
        Me.helpLabel = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.icoWarning = New System.Windows.Forms.PictureBox()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.icoWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonHeader1
        '
        Me.KryptonHeader1.AutoSize = False
        Me.KryptonHeader1.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnNuevo})
        Me.KryptonHeader1.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonHeader1.HeaderStyle = ComponentFactory.Krypton.Toolkit.HeaderStyle.DockInactive
        Me.KryptonHeader1.Location = New System.Drawing.Point(6, 6)
        Me.KryptonHeader1.Name = "KryptonHeader1"
        Me.KryptonHeader1.Size = New System.Drawing.Size(465, 34)
        Me.KryptonHeader1.TabIndex = 3
        Me.KryptonHeader1.Values.Description = ""
        Me.KryptonHeader1.Values.Heading = "Diagrama"
        Me.KryptonHeader1.Values.Image = Nothing
        '
        'btnNuevo
        '
        Me.btnNuevo.Image = CType(resources.GetObject("btnNuevo.Image"), System.Drawing.Image)
        Me.btnNuevo.Text = "Nuevo elemento"
        Me.btnNuevo.UniqueName = "513AB0F7F1D3446F88AB3DE89BA3CA7D"
        '
        'KryptonListBox1
        '
        Me.KryptonListBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonListBox1.Location = New System.Drawing.Point(6, 40)
        Me.KryptonListBox1.Name = "KryptonListBox1"
        Me.KryptonListBox1.Size = New System.Drawing.Size(465, 300)
        Me.KryptonListBox1.TabIndex = 4
        '
        'helpLabel
        '
        Me.helpLabel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.helpLabel.AutoSize = False
        Me.helpLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.helpLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.helpLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.helpLabel.Location = New System.Drawing.Point(65, 9)
        Me.helpLabel.Name = "helpLabel"
        Me.helpLabel.Size = New System.Drawing.Size(384, 37)
        Me.helpLabel.Text = "Lorem ipsum dolor sit amet, consectetur adipiscing elit. Morbi elementum bibendum" & _
    " facilisis. Suspendisse "
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.KryptonGroup1.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet
        Me.KryptonGroup1.Location = New System.Drawing.Point(6, 340)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.icoWarning)
        Me.KryptonGroup1.Panel.Controls.Add(Me.helpLabel)
        Me.KryptonGroup1.Panel.Padding = New System.Windows.Forms.Padding(3)
        Me.KryptonGroup1.Size = New System.Drawing.Size(465, 57)
        Me.KryptonGroup1.TabIndex = 23
        '
        'icoWarning
        '
        Me.icoWarning.BackColor = System.Drawing.Color.Transparent
        Me.icoWarning.Image = CType(resources.GetObject("icoWarning.Image"), System.Drawing.Image)
        Me.icoWarning.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.icoWarning.Location = New System.Drawing.Point(6, 9)
        Me.icoWarning.Name = "icoWarning"
        Me.icoWarning.Size = New System.Drawing.Size(41, 37)
        Me.icoWarning.TabIndex = 6
        Me.icoWarning.TabStop = False
        '
        'BingoListAdmin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.KryptonListBox1)
        Me.Controls.Add(Me.KryptonGroup1)
        Me.Controls.Add(Me.KryptonHeader1)
        Me.Name = "BingoListAdmin"
        Me.Padding = New System.Windows.Forms.Padding(6)
        Me.Size = New System.Drawing.Size(477, 403)
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.icoWarning, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents KryptonHeader1 As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Friend WithEvents btnNuevo As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents KryptonListBox1 As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Friend WithEvents helpLabel As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents icoWarning As System.Windows.Forms.PictureBox
End Class
End Namespace
