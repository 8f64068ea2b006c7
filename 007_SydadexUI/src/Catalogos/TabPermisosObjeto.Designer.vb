Namespace Catalogos
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TabPermisosObjeto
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TabPermisosObjeto))
        Me.KryptonHeaderGroup2 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.btnConcesion = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.btnRestriccion = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.KryptonListBox1 = New ComponentFactory.Krypton.Toolkit.KryptonListBox()
        Me.RadioOcultar = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.RadioMostrar = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.Label1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.pUsuarioInactivo = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.icoWarning = New System.Windows.Forms.PictureBox()
        Me.KryptonWrapLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        CType(Me.KryptonHeaderGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonHeaderGroup2.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonHeaderGroup2.Panel.SuspendLayout()
        Me.KryptonHeaderGroup2.SuspendLayout()
        CType(Me.pUsuarioInactivo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pUsuarioInactivo.SuspendLayout()
        CType(Me.icoWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonHeaderGroup2
        '
        Me.KryptonHeaderGroup2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.KryptonHeaderGroup2.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.btnConcesion, Me.btnRestriccion})
        Me.KryptonHeaderGroup2.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.DockInactive
        Me.KryptonHeaderGroup2.HeaderVisibleSecondary = False
        Me.KryptonHeaderGroup2.Location = New System.Drawing.Point(12, 150)
        Me.KryptonHeaderGroup2.Name = "KryptonHeaderGroup2"
        '
        'KryptonHeaderGroup2.Panel
        '
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.KryptonListBox1)
        Me.KryptonHeaderGroup2.Size = New System.Drawing.Size(386, 185)
        Me.KryptonHeaderGroup2.TabIndex = 10
        Me.KryptonHeaderGroup2.ValuesPrimary.Heading = "Excepciones"
        Me.KryptonHeaderGroup2.ValuesPrimary.Image = Nothing
        '
        'btnConcesion
        '
        Me.btnConcesion.Image = CType(resources.GetObject("btnConcesion.Image"), System.Drawing.Image)
        Me.btnConcesion.Text = "Nueva concesión"
        Me.btnConcesion.UniqueName = "D83C2E8AE63444D99C9AD3C9BFADD170"
        '
        'btnRestriccion
        '
        Me.btnRestriccion.Image = CType(resources.GetObject("btnRestriccion.Image"), System.Drawing.Image)
        Me.btnRestriccion.Text = "Nueva restricción"
        Me.btnRestriccion.UniqueName = "C6DA951108394F50F3AF8562B1E02887"
        '
        'KryptonListBox1
        '
        Me.KryptonListBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonListBox1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonListBox1.Name = "KryptonListBox1"
        Me.KryptonListBox1.Size = New System.Drawing.Size(384, 150)
        Me.KryptonListBox1.TabIndex = 1
        '
        'RadioOcultar
        '
        Me.RadioOcultar.Location = New System.Drawing.Point(12, 84)
        Me.RadioOcultar.Name = "RadioOcultar"
        Me.RadioOcultar.Size = New System.Drawing.Size(242, 20)
        Me.RadioOcultar.TabIndex = 0
        Me.RadioOcultar.Values.Text = "Ocultar el elemento a todos los usuarios"
        '
        'RadioMostrar
        '
        Me.RadioMostrar.Location = New System.Drawing.Point(12, 14)
        Me.RadioMostrar.Name = "RadioMostrar"
        Me.RadioMostrar.Size = New System.Drawing.Size(245, 20)
        Me.RadioMostrar.TabIndex = 0
        Me.RadioMostrar.Values.Text = "Mostrar el elemento a todos los usuarios"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(26, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(286, 20)
        Me.Label1.TabIndex = 36
        Me.Label1.Values.Text = "(salvo los afectados por las restricciones inferiores)"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(26, 110)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(284, 20)
        Me.KryptonLabel1.TabIndex = 36
        Me.KryptonLabel1.Values.Text = "(salvo los afectados por las concesiones inferiores)"
        '
        'pUsuarioInactivo
        '
        Me.pUsuarioInactivo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pUsuarioInactivo.Controls.Add(Me.icoWarning)
        Me.pUsuarioInactivo.Controls.Add(Me.KryptonWrapLabel8)
        Me.pUsuarioInactivo.Location = New System.Drawing.Point(12, 341)
        Me.pUsuarioInactivo.Name = "pUsuarioInactivo"
        Me.pUsuarioInactivo.Size = New System.Drawing.Size(386, 68)
        Me.pUsuarioInactivo.StateCommon.Color1 = System.Drawing.Color.Transparent
        Me.pUsuarioInactivo.TabIndex = 45
        '
        'icoWarning
        '
        Me.icoWarning.BackColor = System.Drawing.Color.Transparent
        Me.icoWarning.Image = CType(resources.GetObject("icoWarning.Image"), System.Drawing.Image)
        Me.icoWarning.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.icoWarning.Location = New System.Drawing.Point(8, 11)
        Me.icoWarning.Name = "icoWarning"
        Me.icoWarning.Size = New System.Drawing.Size(38, 47)
        Me.icoWarning.TabIndex = 5
        Me.icoWarning.TabStop = False
        '
        'KryptonWrapLabel8
        '
        Me.KryptonWrapLabel8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonWrapLabel8.AutoSize = False
        Me.KryptonWrapLabel8.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.KryptonWrapLabel8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.KryptonWrapLabel8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.KryptonWrapLabel8.Location = New System.Drawing.Point(53, 16)
        Me.KryptonWrapLabel8.Name = "KryptonWrapLabel8"
        Me.KryptonWrapLabel8.Size = New System.Drawing.Size(325, 36)
        Me.KryptonWrapLabel8.Text = "Los permisos se evalúan secuencialmente. En caso de asignaciones contradictorias " &
    "prevalece el último de la lista."
        '
        'TabPermisosObjeto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.pUsuarioInactivo)
        Me.Controls.Add(Me.KryptonLabel1)
        Me.Controls.Add(Me.KryptonHeaderGroup2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.RadioOcultar)
        Me.Controls.Add(Me.RadioMostrar)
        Me.Name = "TabPermisosObjeto"
        Me.Size = New System.Drawing.Size(413, 429)
        CType(Me.KryptonHeaderGroup2.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup2.Panel.ResumeLayout(False)
        CType(Me.KryptonHeaderGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup2.ResumeLayout(False)
        CType(Me.pUsuarioInactivo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pUsuarioInactivo.ResumeLayout(False)
        CType(Me.icoWarning, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout

End Sub
    Private WithEvents KryptonHeaderGroup2 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents RadioOcultar As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents RadioMostrar As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents Label1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents pUsuarioInactivo As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents icoWarning As PictureBox
    Private WithEvents KryptonWrapLabel8 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents btnConcesion As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents btnRestriccion As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents KryptonListBox1 As ComponentFactory.Krypton.Toolkit.KryptonListBox
End Class
End Namespace
