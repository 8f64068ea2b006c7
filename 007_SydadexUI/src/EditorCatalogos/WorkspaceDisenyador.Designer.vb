Namespace EditorCatalogos
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WorkspaceDisenyador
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
        Me.KryptonWorkspace1 = New ComponentFactory.Krypton.Workspace.KryptonWorkspace()
        Me.celdaUnica = New ComponentFactory.Krypton.Workspace.KryptonWorkspaceCell()
        Me.PageCatalogos = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.PageTablas = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonPage2 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonPage3 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonWorkspaceSequence1 = New ComponentFactory.Krypton.Workspace.KryptonWorkspaceSequence()
        Me.KryptonWorkspaceCell3 = New ComponentFactory.Krypton.Workspace.KryptonWorkspaceCell()
        Me.KryptonPage4 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonPage5 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonWorkspaceCell1 = New ComponentFactory.Krypton.Workspace.KryptonWorkspaceCell()
        Me.KryptonPage7 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonPage8 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        CType(Me.KryptonWorkspace1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonWorkspace1.SuspendLayout()
        CType(Me.celdaUnica, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.celdaUnica.SuspendLayout()
        CType(Me.PageCatalogos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PageTablas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonPage3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonWorkspaceCell3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonWorkspaceCell3.SuspendLayout()
        CType(Me.KryptonPage4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonPage5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonWorkspaceCell1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonWorkspaceCell1.SuspendLayout()
        CType(Me.KryptonPage7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonPage8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonWorkspace1
        '
        Me.KryptonWorkspace1.AllowPageDrag = False
        Me.KryptonWorkspace1.CompactFlags = CType(0, ComponentFactory.Krypton.Workspace.CompactFlags)
        Me.KryptonWorkspace1.ContextMenus.ShowContextMenu = False
        Me.KryptonWorkspace1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonWorkspace1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonWorkspace1.Name = "KryptonWorkspace1"
        Me.KryptonWorkspace1.Root.Children.AddRange(New System.ComponentModel.Component() {Me.celdaUnica})
        Me.KryptonWorkspace1.Root.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonWorkspace1.Root.UniqueName = "68F5E57638CB4EDFD5B27007EDA50014"
        Me.KryptonWorkspace1.Root.WorkspaceControl = Me.KryptonWorkspace1
        Me.KryptonWorkspace1.Size = New System.Drawing.Size(352, 495)
        Me.KryptonWorkspace1.TabIndex = 13
        Me.KryptonWorkspace1.TabStop = True
        '
        'celdaUnica
        '
        Me.celdaUnica.AllowPageDrag = True
        Me.celdaUnica.AllowPageReorder = False
        Me.celdaUnica.AllowTabFocus = False
        Me.celdaUnica.Bar.BarMultiline = ComponentFactory.Krypton.Navigator.BarMultiline.Exactline
        Me.celdaUnica.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.celdaUnica.Button.ContextButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.celdaUnica.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.DockInactive
        Me.celdaUnica.Header.HeaderValuesPrimary.MapHeading = ComponentFactory.Krypton.Navigator.MapKryptonPageText.Text
        Me.celdaUnica.Header.HeaderVisibleSecondary = False
        Me.celdaUnica.Name = "celdaUnica"
        Me.celdaUnica.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderBarCheckButtonGroup
        Me.celdaUnica.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.PageTablas, Me.PageCatalogos})
        Me.celdaUnica.SelectedIndex = 0
        Me.celdaUnica.UniqueName = "54DD070697DD4FA53E93286CDB53DFCA"
        '
        'PageCatalogos
        '
        Me.PageCatalogos.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.PageCatalogos.Flags = 65534
        Me.PageCatalogos.LastVisibleSet = True
        Me.PageCatalogos.MinimumSize = New System.Drawing.Size(50, 50)
        Me.PageCatalogos.Name = "PageCatalogos"
        Me.PageCatalogos.Size = New System.Drawing.Size(350, 462)
        Me.PageCatalogos.Text = "Catálogo"
        Me.PageCatalogos.ToolTipTitle = "Page ToolTip"
        Me.PageCatalogos.UniqueName = "17E3B5323E7940AAD5BCCA752A3260A7"
        '
        'PageTablas
        '
        Me.PageTablas.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.PageTablas.Flags = 65534
        Me.PageTablas.LastVisibleSet = True
        Me.PageTablas.MinimumSize = New System.Drawing.Size(50, 50)
        Me.PageTablas.Name = "PageTablas"
        Me.PageTablas.Size = New System.Drawing.Size(350, 462)
        Me.PageTablas.Text = "Tablas"
        Me.PageTablas.ToolTipTitle = "Page ToolTip"
        Me.PageTablas.UniqueName = "09564EB6410847629E846159C2D45512"
        '
        'KryptonPage1
        '
        Me.KryptonPage1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage1.Flags = 65534
        Me.KryptonPage1.LastVisibleSet = True
        Me.KryptonPage1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage1.Name = "KryptonPage1"
        Me.KryptonPage1.Size = New System.Drawing.Size(100, 100)
        Me.KryptonPage1.Text = "KryptonPage1"
        Me.KryptonPage1.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage1.UniqueName = "22AE0CEADB3E4B37C88C1C5977C04C38"
        '
        'KryptonPage2
        '
        Me.KryptonPage2.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage2.Flags = 65534
        Me.KryptonPage2.LastVisibleSet = True
        Me.KryptonPage2.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage2.Name = "KryptonPage2"
        Me.KryptonPage2.Size = New System.Drawing.Size(248, 123)
        Me.KryptonPage2.Text = "KryptonPage2"
        Me.KryptonPage2.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage2.UniqueName = "727529BE06554DB5D990AAD2594A9FCB"
        '
        'KryptonPage3
        '
        Me.KryptonPage3.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage3.Flags = 65534
        Me.KryptonPage3.LastVisibleSet = True
        Me.KryptonPage3.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage3.Name = "KryptonPage3"
        Me.KryptonPage3.Size = New System.Drawing.Size(100, 100)
        Me.KryptonPage3.Text = "KryptonPage3"
        Me.KryptonPage3.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage3.UniqueName = "3C66033671F246677BA73E5F336C3EA0"
        '
        'KryptonWorkspaceSequence1
        '
        Me.KryptonWorkspaceSequence1.Children.AddRange(New System.ComponentModel.Component() {Me.KryptonWorkspaceCell3})
        Me.KryptonWorkspaceSequence1.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonWorkspaceSequence1.UniqueName = "F235BB8990744AF1DFAA5E05C8F32B79"
        Me.KryptonWorkspaceSequence1.WorkspaceControl = Nothing
        '
        'KryptonWorkspaceCell3
        '
        Me.KryptonWorkspaceCell3.AllowPageDrag = True
        Me.KryptonWorkspaceCell3.AllowTabFocus = False
        Me.KryptonWorkspaceCell3.Name = "KryptonWorkspaceCell3"
        Me.KryptonWorkspaceCell3.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage4, Me.KryptonPage5})
        Me.KryptonWorkspaceCell3.SelectedIndex = 0
        Me.KryptonWorkspaceCell3.UniqueName = "456FF9FC1C0B492CDE880F799FA77EBE"
        '
        'KryptonPage4
        '
        Me.KryptonPage4.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage4.Flags = 65534
        Me.KryptonPage4.LastVisibleSet = True
        Me.KryptonPage4.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage4.Name = "KryptonPage4"
        Me.KryptonPage4.Size = New System.Drawing.Size(100, 100)
        Me.KryptonPage4.Text = "KryptonPage4"
        Me.KryptonPage4.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage4.UniqueName = "FD0080487EE9435B5887842860B869AF"
        '
        'KryptonPage5
        '
        Me.KryptonPage5.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage5.Flags = 65534
        Me.KryptonPage5.LastVisibleSet = True
        Me.KryptonPage5.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage5.Name = "KryptonPage5"
        Me.KryptonPage5.Size = New System.Drawing.Size(100, 100)
        Me.KryptonPage5.Text = "KryptonPage5"
        Me.KryptonPage5.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage5.UniqueName = "3D6A52EC708E476B1B98259F5AB8FB97"
        '
        'KryptonWorkspaceCell1
        '
        Me.KryptonWorkspaceCell1.AllowPageDrag = True
        Me.KryptonWorkspaceCell1.AllowTabFocus = False
        Me.KryptonWorkspaceCell1.Name = "KryptonWorkspaceCell1"
        Me.KryptonWorkspaceCell1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage7, Me.KryptonPage8})
        Me.KryptonWorkspaceCell1.SelectedIndex = 0
        Me.KryptonWorkspaceCell1.UniqueName = "2E5BA6ABBE86444778A4941923FD5688"
        '
        'KryptonPage7
        '
        Me.KryptonPage7.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage7.Flags = 65534
        Me.KryptonPage7.LastVisibleSet = True
        Me.KryptonPage7.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage7.Name = "KryptonPage7"
        Me.KryptonPage7.Size = New System.Drawing.Size(100, 100)
        Me.KryptonPage7.Text = "KryptonPage7"
        Me.KryptonPage7.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage7.UniqueName = "E33F8D6D68474084DF854299CBC571C5"
        '
        'KryptonPage8
        '
        Me.KryptonPage8.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage8.Flags = 65534
        Me.KryptonPage8.LastVisibleSet = True
        Me.KryptonPage8.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage8.Name = "KryptonPage8"
        Me.KryptonPage8.Size = New System.Drawing.Size(100, 100)
        Me.KryptonPage8.Text = "KryptonPage8"
        Me.KryptonPage8.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage8.UniqueName = "36D19CCD43F143887C954181E16AE4BD"
        '
        'WorkspaceDisenyador
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.KryptonWorkspace1)
        Me.Name = "WorkspaceDisenyador"
        Me.Size = New System.Drawing.Size(352, 495)
        CType(Me.KryptonWorkspace1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonWorkspace1.ResumeLayout(False)
        CType(Me.celdaUnica, System.ComponentModel.ISupportInitialize).EndInit()
        Me.celdaUnica.ResumeLayout(False)
        CType(Me.PageCatalogos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PageTablas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonPage3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonWorkspaceCell3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonWorkspaceCell3.ResumeLayout(False)
        CType(Me.KryptonPage4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonPage5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonWorkspaceCell1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonWorkspaceCell1.ResumeLayout(False)
        CType(Me.KryptonPage7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonPage8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents KryptonWorkspace1 As ComponentFactory.Krypton.Workspace.KryptonWorkspace
    Friend WithEvents PageCatalogos As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents PageTablas As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents celdaUnica As ComponentFactory.Krypton.Workspace.KryptonWorkspaceCell
    Friend WithEvents KryptonPage1 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonPage2 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonPage3 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonWorkspaceSequence1 As ComponentFactory.Krypton.Workspace.KryptonWorkspaceSequence
    Friend WithEvents KryptonWorkspaceCell3 As ComponentFactory.Krypton.Workspace.KryptonWorkspaceCell
    Friend WithEvents KryptonPage4 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonPage5 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonWorkspaceCell1 As ComponentFactory.Krypton.Workspace.KryptonWorkspaceCell
    Friend WithEvents KryptonPage7 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonPage8 As ComponentFactory.Krypton.Navigator.KryptonPage

End Class
End Namespace
