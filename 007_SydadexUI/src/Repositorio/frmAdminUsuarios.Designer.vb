Imports Sydadex.BI
Imports Sydadex.UI.Comun
Imports System.Windows.Forms
Namespace Repositorio
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<attBingoForm(Core.TiposBase.Usuarios, "Administrador de usuarios", "Desde esta pantalla se pueden administrar los usuarios existentes y crear grupos o usuarios nuevos.")> _
Partial Class FrmAdminUsuarios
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

    'Se requiere para el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAdminUsuarios))
        Me.KryptonHeaderGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.bynNuevoGrupo = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.btnNuevoUsuario = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        CType(Me.KryptonHeaderGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonHeaderGroup1.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonHeaderGroup1
        '
        Me.KryptonHeaderGroup1.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.bynNuevoGrupo, Me.btnNuevoUsuario})
        resources.ApplyResources(Me.KryptonHeaderGroup1, "KryptonHeaderGroup1")
        Me.KryptonHeaderGroup1.HeaderVisibleSecondary = False
        Me.KryptonHeaderGroup1.Name = "KryptonHeaderGroup1"
        Me.KryptonHeaderGroup1.ValuesPrimary.Heading = resources.GetString("KryptonHeaderGroup1.ValuesPrimary.Heading")
        Me.KryptonHeaderGroup1.ValuesPrimary.Image = CType(resources.GetObject("KryptonHeaderGroup1.ValuesPrimary.Image"), System.Drawing.Image)
        '
        'bynNuevoGrupo
        '
        resources.ApplyResources(Me.bynNuevoGrupo, "bynNuevoGrupo")
        Me.bynNuevoGrupo.UniqueName = "6AE1D554F69A480CFDB9B41E795633E9"
        '
        'btnNuevoUsuario
        '
        resources.ApplyResources(Me.btnNuevoUsuario, "btnNuevoUsuario")
        Me.btnNuevoUsuario.UniqueName = "22689587609C415BEB85B0D0E32F82B6"
        '
        'frmAdminUsuarios
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.KryptonHeaderGroup1)
        Me.Name = "frmAdminUsuarios"
        CType(Me.KryptonHeaderGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonHeaderGroup1 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents bynNuevoGrupo As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents btnNuevoUsuario As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup

End Class
End Namespace
