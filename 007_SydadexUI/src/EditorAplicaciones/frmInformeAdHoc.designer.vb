Namespace EditorAplicaciones
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInformeAdHoc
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
        Me.KryptonNavigator1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.tabCatalogo = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.tabPropiedades = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonSplitContainer1 = New ComponentFactory.Krypton.Toolkit.KryptonSplitContainer()
        Me.KryptonHeaderGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.btnCollapse = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabCatalogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabPropiedades, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonSplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonSplitContainer1.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonSplitContainer1.Panel1.SuspendLayout()
        CType(Me.KryptonSplitContainer1.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonSplitContainer1.SuspendLayout()
        CType(Me.KryptonHeaderGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonHeaderGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonHeaderGroup1.Panel.SuspendLayout()
        Me.KryptonHeaderGroup1.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonNavigator1
        '
        Me.KryptonNavigator1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator1.Button.ContextButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonNavigator1.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonNavigator1.Name = "KryptonNavigator1"
        Me.KryptonNavigator1.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.StackCheckButtonGroup
        Me.KryptonNavigator1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.tabCatalogo, Me.tabPropiedades})
        Me.KryptonNavigator1.SelectedIndex = 1
        Me.KryptonNavigator1.Size = New System.Drawing.Size(180, 333)
        Me.KryptonNavigator1.TabIndex = 0
        Me.KryptonNavigator1.Text = "KryptonNavigator1"
        '
        'tabCatalogo
        '
        Me.tabCatalogo.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.tabCatalogo.Flags = 65534
        Me.tabCatalogo.LastVisibleSet = True
        Me.tabCatalogo.MinimumSize = New System.Drawing.Size(50, 50)
        Me.tabCatalogo.Name = "tabCatalogo"
        Me.tabCatalogo.Size = New System.Drawing.Size(178, 256)
        Me.tabCatalogo.Text = "Catálogo"
        Me.tabCatalogo.ToolTipTitle = "Page ToolTip"
        Me.tabCatalogo.UniqueName = "0ACC56B782CC411069929D3CCF056EF1"
        '
        'tabPropiedades
        '
        Me.tabPropiedades.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.tabPropiedades.Flags = 65534
        Me.tabPropiedades.LastVisibleSet = True
        Me.tabPropiedades.MinimumSize = New System.Drawing.Size(50, 50)
        Me.tabPropiedades.Name = "tabPropiedades"
        Me.tabPropiedades.Size = New System.Drawing.Size(178, 281)
        Me.tabPropiedades.Text = "Propiedades"
        Me.tabPropiedades.ToolTipTitle = "Page ToolTip"
        Me.tabPropiedades.UniqueName = "BE115485813E4A69B9B459F379DB3D2E"
        '
        'KryptonSplitContainer1
        '
        Me.KryptonSplitContainer1.Cursor = System.Windows.Forms.Cursors.Default
        Me.KryptonSplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonSplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonSplitContainer1.Name = "KryptonSplitContainer1"
        '
        'KryptonSplitContainer1.Panel1
        '
        Me.KryptonSplitContainer1.Panel1.Controls.Add(Me.KryptonHeaderGroup1)
        Me.KryptonSplitContainer1.Size = New System.Drawing.Size(553, 371)
        Me.KryptonSplitContainer1.SplitterDistance = 182
        Me.KryptonSplitContainer1.TabIndex = 1
        '
        'KryptonHeaderGroup1
        '
        Me.KryptonHeaderGroup1.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.btnCollapse})
        Me.KryptonHeaderGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonHeaderGroup1.HeaderVisibleSecondary = False
        Me.KryptonHeaderGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonHeaderGroup1.Name = "KryptonHeaderGroup1"
        '
        'KryptonHeaderGroup1.Panel
        '
        Me.KryptonHeaderGroup1.Panel.Controls.Add(Me.KryptonNavigator1)
        Me.KryptonHeaderGroup1.Size = New System.Drawing.Size(182, 371)
        Me.KryptonHeaderGroup1.StateCommon.HeaderPrimary.Content.Padding = New System.Windows.Forms.Padding(4)
        Me.KryptonHeaderGroup1.TabIndex = 0
        '
        'btnCollapse
        '
        Me.btnCollapse.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowLeft
        Me.btnCollapse.UniqueName = "FE56F266F30641D1AD85A11BD476E61A"
        '
        'frmInformeAdHoc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.KryptonSplitContainer1)
        Me.Name = "frmInformeAdHoc"
        Me.Size = New System.Drawing.Size(553, 371)
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabCatalogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabPropiedades, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonSplitContainer1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonSplitContainer1.Panel1.ResumeLayout(False)
        CType(Me.KryptonSplitContainer1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonSplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonSplitContainer1.ResumeLayout(False)
        CType(Me.KryptonHeaderGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup1.Panel.ResumeLayout(False)
        CType(Me.KryptonHeaderGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonNavigator1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents tabCatalogo As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents tabPropiedades As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonSplitContainer1 As ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
    Friend WithEvents KryptonHeaderGroup1 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents btnCollapse As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup

End Class
End Namespace
