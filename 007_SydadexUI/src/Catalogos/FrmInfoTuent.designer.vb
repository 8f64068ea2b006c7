Namespace Catalogos
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmInfoTuent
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmInfoTuent))
        Me.KryptonSplitContainer1 = New ComponentFactory.Krypton.Toolkit.KryptonSplitContainer()
        Me.KryptonHeaderGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.listMapas = New ComponentFactory.Krypton.Toolkit.KryptonListBox()
        Me.txtTituloMapa = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.icoWarning = New System.Windows.Forms.PictureBox()
        Me.txtInfo = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lnkDescargar = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        CType(Me.KryptonSplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonSplitContainer1.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonSplitContainer1.Panel1.SuspendLayout()
        CType(Me.KryptonSplitContainer1.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonSplitContainer1.Panel2.SuspendLayout()
        Me.KryptonSplitContainer1.SuspendLayout()
        CType(Me.KryptonHeaderGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonHeaderGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonHeaderGroup1.Panel.SuspendLayout()
        Me.KryptonHeaderGroup1.SuspendLayout()
        CType(Me.txtTituloMapa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTituloMapa.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.txtTituloMapa.SuspendLayout()
        CType(Me.icoWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonSplitContainer1
        '
        resources.ApplyResources(Me.KryptonSplitContainer1, "KryptonSplitContainer1")
        Me.KryptonSplitContainer1.Cursor = System.Windows.Forms.Cursors.Default
        Me.KryptonSplitContainer1.Name = "KryptonSplitContainer1"
        '
        'KryptonSplitContainer1.Panel1
        '
        Me.KryptonSplitContainer1.Panel1.Controls.Add(Me.KryptonHeaderGroup1)
        '
        'KryptonSplitContainer1.Panel2
        '
        Me.KryptonSplitContainer1.Panel2.Controls.Add(Me.txtTituloMapa)
        '
        'KryptonHeaderGroup1
        '
        resources.ApplyResources(Me.KryptonHeaderGroup1, "KryptonHeaderGroup1")
        Me.KryptonHeaderGroup1.HeaderVisibleSecondary = False
        Me.KryptonHeaderGroup1.Name = "KryptonHeaderGroup1"
        '
        'KryptonHeaderGroup1.Panel
        '
        Me.KryptonHeaderGroup1.Panel.Controls.Add(Me.listMapas)
        Me.KryptonHeaderGroup1.ValuesPrimary.Heading = resources.GetString("KryptonHeaderGroup1.ValuesPrimary.Heading")
        Me.KryptonHeaderGroup1.ValuesPrimary.Image = CType(resources.GetObject("KryptonHeaderGroup1.ValuesPrimary.Image"), System.Drawing.Image)
        '
        'listMapas
        '
        resources.ApplyResources(Me.listMapas, "listMapas")
        Me.listMapas.Items.AddRange(New Object() {resources.GetString("listMapas.Items"), resources.GetString("listMapas.Items1"), resources.GetString("listMapas.Items2")})
        Me.listMapas.Name = "listMapas"
        '
        'txtTituloMapa
        '
        resources.ApplyResources(Me.txtTituloMapa, "txtTituloMapa")
        Me.txtTituloMapa.HeaderVisibleSecondary = False
        Me.txtTituloMapa.Name = "txtTituloMapa"
        Me.txtTituloMapa.ValuesPrimary.Heading = resources.GetString("txtTituloMapa.ValuesPrimary.Heading")
        Me.txtTituloMapa.ValuesPrimary.Image = CType(resources.GetObject("txtTituloMapa.ValuesPrimary.Image"), System.Drawing.Image)
        Me.txtTituloMapa.ValuesSecondary.Heading = resources.GetString("txtTituloMapa.ValuesSecondary.Heading")
        '
        'icoWarning
        '
        Me.icoWarning.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.icoWarning, "icoWarning")
        Me.icoWarning.Name = "icoWarning"
        Me.icoWarning.TabStop = False
        '
        'txtInfo
        '
        resources.ApplyResources(Me.txtInfo, "txtInfo")
        Me.txtInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.txtInfo.Name = "txtInfo"
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.Label8.Name = "Label8"
        Me.Label8.Values.Text = resources.GetString("Label8.Values.Text")
        '
        'lnkDescargar
        '
        resources.ApplyResources(Me.lnkDescargar, "lnkDescargar")
        Me.lnkDescargar.Name = "lnkDescargar"
        Me.lnkDescargar.Values.Text = resources.GetString("lnkDescargar.Values.Text")
        '
        'FrmInfoTuent
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.lnkDescargar)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.icoWarning)
        Me.Controls.Add(Me.txtInfo)
        Me.Controls.Add(Me.KryptonSplitContainer1)
        Me.Name = "FrmInfoTuent"
        CType(Me.KryptonSplitContainer1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonSplitContainer1.Panel1.ResumeLayout(False)
        CType(Me.KryptonSplitContainer1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonSplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.KryptonSplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonSplitContainer1.ResumeLayout(False)
        CType(Me.KryptonHeaderGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup1.Panel.ResumeLayout(False)
        CType(Me.KryptonHeaderGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup1.ResumeLayout(False)
        CType(Me.txtTituloMapa.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTituloMapa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.txtTituloMapa.ResumeLayout(False)
        CType(Me.icoWarning, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents KryptonSplitContainer1 As ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
    Friend WithEvents KryptonHeaderGroup1 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents listMapas As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Friend WithEvents txtTituloMapa As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents icoWarning As System.Windows.Forms.PictureBox
    Friend WithEvents txtInfo As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lnkDescargar As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
End Class
End Namespace
