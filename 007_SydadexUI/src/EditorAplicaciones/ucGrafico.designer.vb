Namespace EditorAplicaciones
Partial Class ucGrafico
    Inherits System.Windows.Forms.UserControl

    'UserControl1 reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Di-señador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    'NOTA: el Di-señador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Di-señador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'ucGrafico
        '
        Me.Name = "ucGrafico"
        Me.Size = New System.Drawing.Size(400, 304)
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
