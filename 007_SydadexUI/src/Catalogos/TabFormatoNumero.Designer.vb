Namespace Catalogos
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TabFormatoNumero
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TabFormatoNumero))
        Me.ListFormatos = New ComponentFactory.Krypton.Toolkit.KryptonListBox()
        Me.Lista = New ComponentFactory.Krypton.Toolkit.KryptonListBox()
        Me.SuspendLayout()
        '
        'ListFormatos
        '
        resources.ApplyResources(Me.ListFormatos, "ListFormatos")
        Me.ListFormatos.FormattingEnabled = True
        Me.ListFormatos.Name = "ListFormatos"
        '
        'Lista
        '
        resources.ApplyResources(Me.Lista, "Lista")
        Me.Lista.FormattingEnabled = True
        Me.Lista.Name = "Lista"
        '
        'ucFormatoNumero
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.Lista)
        Me.Controls.Add(Me.ListFormatos)
        Me.Name = "ucFormatoNumero"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListFormatos As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Friend WithEvents Lista As ComponentFactory.Krypton.Toolkit.KryptonListBox

End Class
End Namespace
