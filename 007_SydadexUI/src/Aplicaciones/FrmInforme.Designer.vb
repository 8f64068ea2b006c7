Namespace Aplicaciones
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmInforme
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmInforme))
        Me.KryptonNavigator1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.TabGeneral = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.TabPaneles = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.GrupoPaneles = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.TabDependencias = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.TabPermisos = New ComponentFactory.Krypton.Navigator.KryptonPage()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator1.SuspendLayout()
        CType(Me.TabGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabPaneles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPaneles.SuspendLayout()
        CType(Me.GrupoPaneles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrupoPaneles.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrupoPaneles.SuspendLayout()
        CType(Me.TabDependencias, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabPermisos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonNavigator1
        '
        Me.KryptonNavigator1.Bar.BarOrientation = ComponentFactory.Krypton.Toolkit.VisualOrientation.Left
        Me.KryptonNavigator1.Bar.ItemOrientation = ComponentFactory.Krypton.Toolkit.ButtonOrientation.FixedTop
        Me.KryptonNavigator1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator1.Button.ContextButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        resources.ApplyResources(Me.KryptonNavigator1, "KryptonNavigator1")
        Me.KryptonNavigator1.Name = "KryptonNavigator1"
        Me.KryptonNavigator1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.TabGeneral, Me.TabPaneles, Me.TabDependencias, Me.TabPermisos})
        Me.KryptonNavigator1.SelectedIndex = 3
        '
        'TabGeneral
        '
        Me.TabGeneral.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabGeneral.Flags = 65534
        Me.TabGeneral.LastVisibleSet = True
        resources.ApplyResources(Me.TabGeneral, "TabGeneral")
        Me.TabGeneral.Name = "TabGeneral"
        Me.TabGeneral.UniqueName = "E4E1B4C3F81E4B2A22951279CC824FC5"
        '
        'TabPaneles
        '
        Me.TabPaneles.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabPaneles.Controls.Add(Me.GrupoPaneles)
        Me.TabPaneles.Flags = 65534
        Me.TabPaneles.LastVisibleSet = True
        resources.ApplyResources(Me.TabPaneles, "TabPaneles")
        Me.TabPaneles.Name = "TabPaneles"
        Me.TabPaneles.UniqueName = "B133B5F3911D4EB02A9695DBBFAA8911"
        '
        'GrupoPaneles
        '
        resources.ApplyResources(Me.GrupoPaneles, "GrupoPaneles")
        Me.GrupoPaneles.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.DockInactive
        Me.GrupoPaneles.HeaderVisibleSecondary = False
        Me.GrupoPaneles.Name = "GrupoPaneles"
        Me.GrupoPaneles.ValuesPrimary.Heading = resources.GetString("GrupoPaneles.ValuesPrimary.Heading")
        Me.GrupoPaneles.ValuesPrimary.Image = CType(resources.GetObject("GrupoPaneles.ValuesPrimary.Image"), System.Drawing.Image)
        '
        'TabDependencias
        '
        Me.TabDependencias.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabDependencias.Flags = 65534
        Me.TabDependencias.LastVisibleSet = True
        resources.ApplyResources(Me.TabDependencias, "TabDependencias")
        Me.TabDependencias.Name = "TabDependencias"
        Me.TabDependencias.UniqueName = "8FC53FA03DB94913D9880E93FCFF7765"
        '
        'TabPermisos
        '
        Me.TabPermisos.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabPermisos.Flags = 65534
        Me.TabPermisos.LastVisibleSet = True
        resources.ApplyResources(Me.TabPermisos, "TabPermisos")
        Me.TabPermisos.Name = "TabPermisos"
        Me.TabPermisos.UniqueName = "78B366D19E774C526DA49F4DAE798F60"
        '
        'FrmInforme
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.KryptonNavigator1)
        Me.Name = "FrmInforme"
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator1.ResumeLayout(False)
        CType(Me.TabGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabPaneles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPaneles.ResumeLayout(False)
        CType(Me.GrupoPaneles.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrupoPaneles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrupoPaneles.ResumeLayout(False)
        CType(Me.TabDependencias, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabPermisos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonNavigator1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents TabGeneral As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents TabPaneles As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents TabDependencias As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents GrupoPaneles As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents TabPermisos As ComponentFactory.Krypton.Navigator.KryptonPage
End Class
End Namespace
