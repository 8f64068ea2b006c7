Namespace EditorCatalogos
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucHojaJerarquia
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucHojaJerarquia))
        Me.KryptonSplitContainer1 = New ComponentFactory.Krypton.Toolkit.KryptonSplitContainer()
        Me.KryptonSplitContainer2 = New ComponentFactory.Krypton.Toolkit.KryptonSplitContainer()
        Me.hTablas = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.tvTablasRelacionadas = New ComponentFactory.Krypton.Toolkit.KryptonTreeView()
        Me.KryptonSplitContainer3 = New ComponentFactory.Krypton.Toolkit.KryptonSplitContainer()
        Me.hCampos = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.hObjetos = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.hRelacion = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.txtRelacion = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnPropiedadesRelacion = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonHeader1 = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        CType(Me.KryptonSplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonSplitContainer1.Panel1.SuspendLayout()
        Me.KryptonSplitContainer1.Panel2.SuspendLayout()
        Me.KryptonSplitContainer1.SuspendLayout()
        CType(Me.KryptonSplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonSplitContainer2.Panel1.SuspendLayout()
        Me.KryptonSplitContainer2.Panel2.SuspendLayout()
        Me.KryptonSplitContainer2.SuspendLayout()
        CType(Me.hTablas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.hTablas.Panel.SuspendLayout()
        Me.hTablas.SuspendLayout()
        CType(Me.KryptonSplitContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonSplitContainer3.Panel1.SuspendLayout()
        Me.KryptonSplitContainer3.Panel2.SuspendLayout()
        Me.KryptonSplitContainer3.SuspendLayout()
        CType(Me.hCampos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.hCampos.SuspendLayout()
        CType(Me.hObjetos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.hObjetos.SuspendLayout()
        CType(Me.hRelacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.hRelacion.Panel.SuspendLayout()
        Me.hRelacion.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonSplitContainer1
        '
        Me.KryptonSplitContainer1.Cursor = System.Windows.Forms.Cursors.Default
        Me.KryptonSplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonSplitContainer1.Location = New System.Drawing.Point(0, 42)
        Me.KryptonSplitContainer1.Name = "KryptonSplitContainer1"
        Me.KryptonSplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'KryptonSplitContainer1.Panel1
        '
        Me.KryptonSplitContainer1.Panel1.Controls.Add(Me.KryptonSplitContainer2)
        '
        'KryptonSplitContainer1.Panel2
        '
        Me.KryptonSplitContainer1.Panel2.Controls.Add(Me.hRelacion)
        Me.KryptonSplitContainer1.Size = New System.Drawing.Size(626, 513)
        Me.KryptonSplitContainer1.SplitterDistance = 380
        Me.KryptonSplitContainer1.TabIndex = 0
        '
        'KryptonSplitContainer2
        '
        Me.KryptonSplitContainer2.Cursor = System.Windows.Forms.Cursors.Default
        Me.KryptonSplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonSplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.KryptonSplitContainer2.Name = "KryptonSplitContainer2"
        '
        'KryptonSplitContainer2.Panel1
        '
        Me.KryptonSplitContainer2.Panel1.Controls.Add(Me.hTablas)
        '
        'KryptonSplitContainer2.Panel2
        '
        Me.KryptonSplitContainer2.Panel2.Controls.Add(Me.KryptonSplitContainer3)
        Me.KryptonSplitContainer2.Size = New System.Drawing.Size(626, 380)
        Me.KryptonSplitContainer2.SplitterDistance = 399
        Me.KryptonSplitContainer2.TabIndex = 0
        '
        'hTablas
        '
        Me.hTablas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.hTablas.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.DockInactive
        Me.hTablas.HeaderVisibleSecondary = False
        Me.hTablas.Location = New System.Drawing.Point(0, 0)
        Me.hTablas.Name = "hTablas"
        '
        'hTablas.Panel
        '
        Me.hTablas.Panel.Controls.Add(Me.tvTablasRelacionadas)
        Me.hTablas.Size = New System.Drawing.Size(399, 380)
        Me.hTablas.TabIndex = 2
        Me.hTablas.ValuesPrimary.Heading = "Tablas"
        Me.hTablas.ValuesPrimary.Image = Nothing
        '
        'tvTablasRelacionadas
        '
        Me.tvTablasRelacionadas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvTablasRelacionadas.Location = New System.Drawing.Point(0, 0)
        Me.tvTablasRelacionadas.Name = "tvTablasRelacionadas"
        Me.tvTablasRelacionadas.Size = New System.Drawing.Size(397, 356)
        Me.tvTablasRelacionadas.TabIndex = 0
        '
        'KryptonSplitContainer3
        '
        Me.KryptonSplitContainer3.Cursor = System.Windows.Forms.Cursors.Default
        Me.KryptonSplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonSplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.KryptonSplitContainer3.Name = "KryptonSplitContainer3"
        Me.KryptonSplitContainer3.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'KryptonSplitContainer3.Panel1
        '
        Me.KryptonSplitContainer3.Panel1.Controls.Add(Me.hCampos)
        '
        'KryptonSplitContainer3.Panel2
        '
        Me.KryptonSplitContainer3.Panel2.Controls.Add(Me.hObjetos)
        Me.KryptonSplitContainer3.Size = New System.Drawing.Size(222, 380)
        Me.KryptonSplitContainer3.SplitterDistance = 212
        Me.KryptonSplitContainer3.TabIndex = 2
        '
        'hCampos
        '
        Me.hCampos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.hCampos.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.DockInactive
        Me.hCampos.HeaderVisibleSecondary = False
        Me.hCampos.Location = New System.Drawing.Point(0, 0)
        Me.hCampos.Name = "hCampos"
        Me.hCampos.Size = New System.Drawing.Size(222, 212)
        Me.hCampos.TabIndex = 1
        Me.hCampos.ValuesPrimary.Heading = "Campos"
        Me.hCampos.ValuesPrimary.Image = Nothing
        '
        'hObjetos
        '
        Me.hObjetos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.hObjetos.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.DockInactive
        Me.hObjetos.HeaderVisibleSecondary = False
        Me.hObjetos.Location = New System.Drawing.Point(0, 0)
        Me.hObjetos.Name = "hObjetos"
        Me.hObjetos.Size = New System.Drawing.Size(222, 163)
        Me.hObjetos.TabIndex = 2
        Me.hObjetos.ValuesPrimary.Heading = "Objetos"
        Me.hObjetos.ValuesPrimary.Image = Nothing
        '
        'hRelacion
        '
        Me.hRelacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.hRelacion.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.DockInactive
        Me.hRelacion.HeaderVisibleSecondary = False
        Me.hRelacion.Location = New System.Drawing.Point(0, 0)
        Me.hRelacion.Name = "hRelacion"
        '
        'hRelacion.Panel
        '
        Me.hRelacion.Panel.Controls.Add(Me.txtRelacion)
        Me.hRelacion.Panel.Controls.Add(Me.btnPropiedadesRelacion)
        Me.hRelacion.Size = New System.Drawing.Size(626, 128)
        Me.hRelacion.TabIndex = 0
        Me.hRelacion.ValuesPrimary.Heading = "Relación"
        Me.hRelacion.ValuesPrimary.Image = Nothing
        '
        'txtRelacion
        '
        Me.txtRelacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtRelacion.Location = New System.Drawing.Point(16, 22)
        Me.txtRelacion.Multiline = True
        Me.txtRelacion.Name = "txtRelacion"
        Me.txtRelacion.ReadOnly = True
        Me.txtRelacion.Size = New System.Drawing.Size(477, 61)
        Me.txtRelacion.TabIndex = 1
        Me.txtRelacion.Text = "KryptonTextBox1"
        '
        'btnPropiedadesRelacion
        '
        Me.btnPropiedadesRelacion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPropiedadesRelacion.Location = New System.Drawing.Point(515, 22)
        Me.btnPropiedadesRelacion.Name = "btnPropiedadesRelacion"
        Me.btnPropiedadesRelacion.Size = New System.Drawing.Size(93, 25)
        Me.btnPropiedadesRelacion.TabIndex = 0
        Me.btnPropiedadesRelacion.Values.Text = "Editar"
        '
        'KryptonHeader1
        '
        Me.KryptonHeader1.AutoSize = False
        Me.KryptonHeader1.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonHeader1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonHeader1.Name = "KryptonHeader1"
        Me.KryptonHeader1.Size = New System.Drawing.Size(626, 42)
        Me.KryptonHeader1.TabIndex = 1
        Me.KryptonHeader1.Values.Description = ""
        Me.KryptonHeader1.Values.Heading = "Administrador de tablas y relaciones"
        Me.KryptonHeader1.Values.Image = CType(resources.GetObject("KryptonHeader1.Values.Image"), System.Drawing.Image)
        '
        'ucHojaJerarquia
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.KryptonSplitContainer1)
        Me.Controls.Add(Me.KryptonHeader1)
        Me.Name = "ucHojaJerarquia"
        Me.Size = New System.Drawing.Size(626, 555)
        Me.KryptonSplitContainer1.Panel1.ResumeLayout(False)
        Me.KryptonSplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.KryptonSplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonSplitContainer1.ResumeLayout(False)
        Me.KryptonSplitContainer2.Panel1.ResumeLayout(False)
        Me.KryptonSplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.KryptonSplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonSplitContainer2.ResumeLayout(False)
        Me.hTablas.Panel.ResumeLayout(False)
        CType(Me.hTablas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.hTablas.ResumeLayout(False)
        Me.KryptonSplitContainer3.Panel1.ResumeLayout(False)
        Me.KryptonSplitContainer3.Panel2.ResumeLayout(False)
        CType(Me.KryptonSplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonSplitContainer3.ResumeLayout(False)
        CType(Me.hCampos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.hCampos.ResumeLayout(False)
        CType(Me.hObjetos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.hObjetos.ResumeLayout(False)
        Me.hRelacion.Panel.ResumeLayout(False)
        Me.hRelacion.Panel.PerformLayout()
        CType(Me.hRelacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.hRelacion.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonSplitContainer1 As ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
    Friend WithEvents KryptonSplitContainer2 As ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
    Friend WithEvents hTablas As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents hCampos As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents hRelacion As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents txtRelacion As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btnPropiedadesRelacion As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonSplitContainer3 As ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
    Friend WithEvents hObjetos As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents KryptonHeader1 As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Friend WithEvents tvTablasRelacionadas As ComponentFactory.Krypton.Toolkit.KryptonTreeView
End Class
End Namespace
