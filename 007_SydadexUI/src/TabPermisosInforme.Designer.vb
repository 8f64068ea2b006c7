Imports ComponentFactory.Krypton.Toolkit

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TabPermisosInforme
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TabPermisosInforme))
        Me.KryptonWrapLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.PanelPermisos = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.pUsuarioInactivo = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.icoWarning = New System.Windows.Forms.PictureBox()
        Me.KryptonWrapLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.KryptonWrapLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        CType(Me.PanelPermisos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pUsuarioInactivo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pUsuarioInactivo.SuspendLayout()
        CType(Me.icoWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonWrapLabel2
        '
        Me.KryptonWrapLabel2.AutoSize = False
        Me.KryptonWrapLabel2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.KryptonWrapLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.KryptonWrapLabel2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.KryptonWrapLabel2.Location = New System.Drawing.Point(20, 13)
        Me.KryptonWrapLabel2.Name = "KryptonWrapLabel2"
        Me.KryptonWrapLabel2.Size = New System.Drawing.Size(379, 39)
        Me.KryptonWrapLabel2.Text = "Sólo el propietario o un administrador puede configurar los permisos de la aplica" & _
    "ción."
        '
        'PanelPermisos
        '
        Me.PanelPermisos.Location = New System.Drawing.Point(21, 66)
        Me.PanelPermisos.Name = "PanelPermisos"
        Me.PanelPermisos.Size = New System.Drawing.Size(378, 125)
        Me.PanelPermisos.TabIndex = 6
        '
        'pUsuarioInactivo
        '
        Me.pUsuarioInactivo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pUsuarioInactivo.Controls.Add(Me.icoWarning)
        Me.pUsuarioInactivo.Controls.Add(Me.KryptonWrapLabel1)
        Me.pUsuarioInactivo.Controls.Add(Me.KryptonWrapLabel8)
        Me.pUsuarioInactivo.Location = New System.Drawing.Point(20, 219)
        Me.pUsuarioInactivo.Name = "pUsuarioInactivo"
        Me.pUsuarioInactivo.Size = New System.Drawing.Size(386, 126)
        Me.pUsuarioInactivo.StateCommon.Color1 = System.Drawing.Color.Transparent
        Me.pUsuarioInactivo.TabIndex = 46
        '
        'icoWarning
        '
        Me.icoWarning.BackColor = System.Drawing.Color.Transparent
        Me.icoWarning.Image = CType(resources.GetObject("icoWarning.Image"), System.Drawing.Image)
        Me.icoWarning.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.icoWarning.Location = New System.Drawing.Point(8, 15)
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
        Me.KryptonWrapLabel8.Location = New System.Drawing.Point(52, 15)
        Me.KryptonWrapLabel8.Name = "KryptonWrapLabel8"
        Me.KryptonWrapLabel8.Size = New System.Drawing.Size(325, 47)
        Me.KryptonWrapLabel8.Text = "Los permisos se evalúan secuencialmente. En caso de asignaciones contradictorias " & _
    "prevalece el último de la lista."
        '
        'KryptonWrapLabel1
        '
        Me.KryptonWrapLabel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonWrapLabel1.AutoSize = False
        Me.KryptonWrapLabel1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.KryptonWrapLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.KryptonWrapLabel1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.KryptonWrapLabel1.Location = New System.Drawing.Point(51, 67)
        Me.KryptonWrapLabel1.Name = "KryptonWrapLabel1"
        Me.KryptonWrapLabel1.Size = New System.Drawing.Size(325, 47)
        Me.KryptonWrapLabel1.Text = "Si ningún permiso específico es aplicable, se mantienen los permisos predetermina" & _
    "dos de la aplicación."
        '
        'TabPermisosInforme
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.pUsuarioInactivo)
        Me.Controls.Add(Me.KryptonWrapLabel2)
        Me.Controls.Add(Me.PanelPermisos)
        Me.Name = "TabPermisosInforme"
        Me.Size = New System.Drawing.Size(415, 348)
        CType(Me.PanelPermisos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pUsuarioInactivo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pUsuarioInactivo.ResumeLayout(False)
        CType(Me.icoWarning, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonWrapLabel2 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents PanelPermisos As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Private WithEvents pUsuarioInactivo As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents icoWarning As System.Windows.Forms.PictureBox
    Private WithEvents KryptonWrapLabel1 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Private WithEvents KryptonWrapLabel8 As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel

End Class
