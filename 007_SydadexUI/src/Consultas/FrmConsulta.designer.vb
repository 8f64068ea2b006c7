Namespace Consultas
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmConsulta
    Inherits System.Windows.Forms.UserControl

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmConsulta))
        Me.KryptonListBoxObjetosConsulta = New ComponentFactory.Krypton.Toolkit.KryptonListBox()
        Me.KryptonListBoxOrdenacion = New ComponentFactory.Krypton.Toolkit.KryptonListBox()
        Me.panelCatalogo = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.KryptonHeaderGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.btnVerSql = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.KryptonHeaderGroup2 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.panelFiltros = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        CType(Me.panelCatalogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelCatalogo.SuspendLayout()
        CType(Me.KryptonHeaderGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonHeaderGroup1.Panel.SuspendLayout()
        Me.KryptonHeaderGroup1.SuspendLayout()
        CType(Me.KryptonHeaderGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonHeaderGroup2.Panel.SuspendLayout()
        Me.KryptonHeaderGroup2.SuspendLayout()
        CType(Me.panelFiltros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelFiltros.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonListBoxObjetosConsulta
        '
        resources.ApplyResources(Me.KryptonListBoxObjetosConsulta, "KryptonListBoxObjetosConsulta")
        Me.KryptonListBoxObjetosConsulta.Name = "KryptonListBoxObjetosConsulta"
        '
        'KryptonListBoxOrdenacion
        '
        resources.ApplyResources(Me.KryptonListBoxOrdenacion, "KryptonListBoxOrdenacion")
        Me.KryptonListBoxOrdenacion.Name = "KryptonListBoxOrdenacion"
        '
        'panelCatalogo
        '
        resources.ApplyResources(Me.panelCatalogo, "panelCatalogo")
        Me.panelCatalogo.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Form
        Me.panelCatalogo.HeaderVisibleSecondary = False
        Me.panelCatalogo.Name = "panelCatalogo"
        Me.panelCatalogo.ValuesPrimary.Heading = resources.GetString("panelCatalogo.ValuesPrimary.Heading")
        Me.panelCatalogo.ValuesPrimary.Image = CType(resources.GetObject("panelCatalogo.ValuesPrimary.Image"), System.Drawing.Image)
        '
        'KryptonHeaderGroup1
        '
        resources.ApplyResources(Me.KryptonHeaderGroup1, "KryptonHeaderGroup1")
        Me.KryptonHeaderGroup1.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.btnVerSql})
        Me.KryptonHeaderGroup1.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Form
        Me.KryptonHeaderGroup1.HeaderVisibleSecondary = False
        Me.KryptonHeaderGroup1.Name = "KryptonHeaderGroup1"
        '
        'KryptonHeaderGroup1.Panel
        '
        Me.KryptonHeaderGroup1.Panel.Controls.Add(Me.KryptonListBoxObjetosConsulta)
        Me.KryptonHeaderGroup1.ValuesPrimary.Heading = resources.GetString("KryptonHeaderGroup1.ValuesPrimary.Heading")
        Me.KryptonHeaderGroup1.ValuesPrimary.Image = CType(resources.GetObject("KryptonHeaderGroup1.ValuesPrimary.Image"), System.Drawing.Image)
        '
        'btnVerSql
        '
        resources.ApplyResources(Me.btnVerSql, "btnVerSql")
        Me.btnVerSql.UniqueName = "779CE40EB3EB4D5FA2A6FE601041B505"
        '
        'KryptonHeaderGroup2
        '
        resources.ApplyResources(Me.KryptonHeaderGroup2, "KryptonHeaderGroup2")
        Me.KryptonHeaderGroup2.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Form
        Me.KryptonHeaderGroup2.HeaderVisibleSecondary = False
        Me.KryptonHeaderGroup2.Name = "KryptonHeaderGroup2"
        '
        'KryptonHeaderGroup2.Panel
        '
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.KryptonListBoxOrdenacion)
        Me.KryptonHeaderGroup2.ValuesPrimary.Heading = resources.GetString("KryptonHeaderGroup2.ValuesPrimary.Heading")
        Me.KryptonHeaderGroup2.ValuesPrimary.Image = CType(resources.GetObject("KryptonHeaderGroup2.ValuesPrimary.Image"), System.Drawing.Image)
        '
        'panelFiltros
        '
        resources.ApplyResources(Me.panelFiltros, "panelFiltros")
        Me.panelFiltros.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Form
        Me.panelFiltros.HeaderVisibleSecondary = False
        Me.panelFiltros.Name = "panelFiltros"
        Me.panelFiltros.ValuesPrimary.Heading = resources.GetString("panelFiltros.ValuesPrimary.Heading")
        Me.panelFiltros.ValuesPrimary.Image = CType(resources.GetObject("panelFiltros.ValuesPrimary.Image"), System.Drawing.Image)
        '
        'frmConsulta
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.panelFiltros)
        Me.Controls.Add(Me.KryptonHeaderGroup2)
        Me.Controls.Add(Me.KryptonHeaderGroup1)
        Me.Controls.Add(Me.panelCatalogo)
        Me.MinimumSize = New System.Drawing.Size(380, 380)
        Me.Name = "FrmConsulta"
        CType(Me.panelCatalogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelCatalogo.ResumeLayout(False)
        Me.KryptonHeaderGroup1.Panel.ResumeLayout(False)
        CType(Me.KryptonHeaderGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup1.ResumeLayout(False)
        Me.KryptonHeaderGroup2.Panel.ResumeLayout(False)
        CType(Me.KryptonHeaderGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup2.ResumeLayout(False)
        CType(Me.panelFiltros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelFiltros.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonListBoxObjetosConsulta As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Friend WithEvents KryptonListBoxOrdenacion As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Private WithEvents panelCatalogo As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Private WithEvents KryptonHeaderGroup1 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents btnVerSql As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Private WithEvents KryptonHeaderGroup2 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Private WithEvents panelFiltros As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
End Class
End Namespace
