Namespace EditorCatalogos
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucCatalogo
    Inherits System.Windows.Forms.UserControl

    'UserControl1 reemplaza a Dispose para limpiar la lista de componentes.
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucCatalogo))
        Me.KryptonNavigator1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonPage2 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.mnuHojas = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuRenombrarHoja = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNuevaHoja = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEliminarHoja = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPropiedadesHoja = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator1.SuspendLayout()
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuHojas.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonNavigator1
        '
        Me.KryptonNavigator1.AllowPageReorder = False
        Me.KryptonNavigator1.AllowTabFocus = False
        Me.KryptonNavigator1.Bar.BarMultiline = ComponentFactory.Krypton.Navigator.BarMultiline.Multiline
        Me.KryptonNavigator1.Bar.BarOrientation = ComponentFactory.Krypton.Toolkit.VisualOrientation.Bottom
        Me.KryptonNavigator1.Bar.TabBorderStyle = ComponentFactory.Krypton.Toolkit.TabBorderStyle.SmoothEqual
        Me.KryptonNavigator1.Bar.TabStyle = ComponentFactory.Krypton.Toolkit.TabStyle.StandardProfile
        Me.KryptonNavigator1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonNavigator1.Header.HeaderVisiblePrimary = False
        Me.KryptonNavigator1.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonNavigator1.Name = "KryptonNavigator1"
        Me.KryptonNavigator1.NavigatorMode = CType(16, ComponentFactory.Krypton.Navigator.NavigatorMode)
        Me.KryptonNavigator1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage1, Me.KryptonPage2})
        Me.KryptonNavigator1.SelectedIndex = 1
        Me.KryptonNavigator1.Size = New System.Drawing.Size(484, 420)
        Me.KryptonNavigator1.TabIndex = 0
        Me.KryptonNavigator1.Text = "KryptonNavigator1"
        '
        'KryptonPage1
        '
        Me.KryptonPage1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage1.Flags = 65534
        Me.KryptonPage1.ImageSmall = CType(resources.GetObject("KryptonPage1.ImageSmall"), System.Drawing.Image)
        Me.KryptonPage1.LastVisibleSet = True
        Me.KryptonPage1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage1.Name = "KryptonPage1"
        Me.KryptonPage1.Size = New System.Drawing.Size(482, 385)
        Me.KryptonPage1.Text = "KryptonPage1"
        Me.KryptonPage1.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage1.UniqueName = "0D42A779A3FA46FEB2964A161B51AB3E"
        '
        'KryptonPage2
        '
        Me.KryptonPage2.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage2.Flags = 65534
        Me.KryptonPage2.ImageSmall = CType(resources.GetObject("KryptonPage2.ImageSmall"), System.Drawing.Image)
        Me.KryptonPage2.LastVisibleSet = True
        Me.KryptonPage2.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage2.Name = "KryptonPage2"
        Me.KryptonPage2.Size = New System.Drawing.Size(482, 385)
        Me.KryptonPage2.Text = "KryptonPage2"
        Me.KryptonPage2.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage2.UniqueName = "E5588CDFA3094D095DA2D1B1BD3C23BE"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "branch.png")
        Me.ImageList1.Images.SetKeyName(1, "view.png")
        Me.ImageList1.Images.SetKeyName(2, "pencil.png")
        '
        'mnuHojas
        '
        Me.mnuHojas.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.mnuHojas.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRenombrarHoja, Me.mnuNuevaHoja, Me.mnuEliminarHoja, Me.mnuPropiedadesHoja})
        Me.mnuHojas.Name = "mnuHojas"
        Me.mnuHojas.Size = New System.Drawing.Size(166, 92)
        '
        'mnuRenombrarHoja
        '
        Me.mnuRenombrarHoja.Name = "mnuRenombrarHoja"
        Me.mnuRenombrarHoja.Size = New System.Drawing.Size(165, 22)
        Me.mnuRenombrarHoja.Text = "Cambiar nombre"
        '
        'mnuNuevaHoja
        '
        Me.mnuNuevaHoja.Name = "mnuNuevaHoja"
        Me.mnuNuevaHoja.Size = New System.Drawing.Size(165, 22)
        Me.mnuNuevaHoja.Text = "Nueva hoja"
        '
        'mnuEliminarHoja
        '
        Me.mnuEliminarHoja.Name = "mnuEliminarHoja"
        Me.mnuEliminarHoja.Size = New System.Drawing.Size(165, 22)
        Me.mnuEliminarHoja.Text = "Eliminar Hoja"
        '
        'mnuPropiedadesHoja
        '
        Me.mnuPropiedadesHoja.Name = "mnuPropiedadesHoja"
        Me.mnuPropiedadesHoja.Size = New System.Drawing.Size(165, 22)
        Me.mnuPropiedadesHoja.Text = "Propiedades hoja"
        '
        'ucCatalogo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.KryptonNavigator1)
        Me.Name = "ucCatalogo"
        Me.Size = New System.Drawing.Size(484, 420)
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator1.ResumeLayout(False)
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuHojas.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Private WithEvents KryptonNavigator1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Private WithEvents KryptonPage1 As ComponentFactory.Krypton.Navigator.KryptonPage
    Private WithEvents KryptonPage2 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents mnuHojas As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuRenombrarHoja As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNuevaHoja As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEliminarHoja As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPropiedadesHoja As System.Windows.Forms.ToolStripMenuItem

End Class
End Namespace
