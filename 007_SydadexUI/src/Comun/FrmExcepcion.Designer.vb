Namespace Comun
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmExcepcion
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
        Me.btnAceptar = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnGuardarCambios = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.GroupBox1 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.lblUltimaOpcion = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.KryptonWrapLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.lnkCopiarError = New System.Windows.Forms.LinkLabel()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.Panel.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnAceptar
        '
        Me.btnAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAceptar.Location = New System.Drawing.Point(381, 282)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(121, 31)
        Me.btnAceptar.TabIndex = 1
        Me.btnAceptar.Values.Text = "Aceptar"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(17, 18)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(47, 47)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(93, 65)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(81, 13)
        Me.LinkLabel1.TabIndex = 3
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Foro de soporte"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(93, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(325, 20)
        Me.Label3.TabIndex = 1
        Me.Label3.Values.Text = "Si lo desea, puede guardar los cambios en este momento."
        '
        'btnGuardarCambios
        '
        Me.btnGuardarCambios.Location = New System.Drawing.Point(93, 137)
        Me.btnGuardarCambios.Name = "btnGuardarCambios"
        Me.btnGuardarCambios.Size = New System.Drawing.Size(115, 30)
        Me.btnGuardarCambios.TabIndex = 2
        Me.btnGuardarCambios.Values.Text = "Guardar cambios"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        '
        'GroupBox1.Panel
        '
        Me.GroupBox1.Panel.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Panel.Controls.Add(Me.lblUltimaOpcion)
        Me.GroupBox1.Panel.Controls.Add(Me.KryptonWrapLabel1)
        Me.GroupBox1.Panel.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Panel.Controls.Add(Me.lnkCopiarError)
        Me.GroupBox1.Panel.Controls.Add(Me.LinkLabel1)
        Me.GroupBox1.Panel.Controls.Add(Me.btnGuardarCambios)
        Me.GroupBox1.Panel.Controls.Add(Me.Label3)
        Me.GroupBox1.Size = New System.Drawing.Size(490, 264)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.Values.Heading = "Error imprevisto"
        '
        'lblUltimaOpcion
        '
        Me.lblUltimaOpcion.AutoSize = False
        Me.lblUltimaOpcion.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblUltimaOpcion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.lblUltimaOpcion.Location = New System.Drawing.Point(93, 181)
        Me.lblUltimaOpcion.Name = "lblUltimaOpcion"
        Me.lblUltimaOpcion.Size = New System.Drawing.Size(341, 42)
        Me.lblUltimaOpcion.Text = "La aplicación se cerrará en breves momentos. Los cambios que no haya guardado se " &
    "perderán."
        '
        'KryptonWrapLabel1
        '
        Me.KryptonWrapLabel1.AutoSize = False
        Me.KryptonWrapLabel1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.KryptonWrapLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.KryptonWrapLabel1.Location = New System.Drawing.Point(93, 9)
        Me.KryptonWrapLabel1.Name = "KryptonWrapLabel1"
        Me.KryptonWrapLabel1.Size = New System.Drawing.Size(379, 50)
        Me.KryptonWrapLabel1.Text = "Se ha producido un error grave durante la ejecución de esta acción.  Puede inform" &
    "ar sobre este problema en la web de soporte y trataremos de encontrar una soluc" &
    "ión lo antes posible."
        '
        'lnkCopiarError
        '
        Me.lnkCopiarError.AutoSize = True
        Me.lnkCopiarError.Location = New System.Drawing.Point(93, 87)
        Me.lnkCopiarError.Name = "lnkCopiarError"
        Me.lnkCopiarError.Size = New System.Drawing.Size(151, 13)
        Me.lnkCopiarError.TabIndex = 3
        Me.lnkCopiarError.TabStop = True
        Me.lnkCopiarError.Text = "Copiar error en el portapapeles"
        '
        'frmExcepcion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(519, 325)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnAceptar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmExcepcion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Error grave"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.Panel.ResumeLayout(False)
        Me.GroupBox1.Panel.PerformLayout()
        CType(Me.GroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnAceptar As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnGuardarCambios As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents GroupBox1 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents lnkCopiarError As System.Windows.Forms.LinkLabel
    Friend WithEvents lblUltimaOpcion As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents KryptonWrapLabel1 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
End Class
End Namespace
