Namespace Comun

    Partial Class FrmMostrarArbol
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
            Me.Panel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
            Me.SuspendLayout()
            '
            'Panel1
            '
            Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
            Me.Panel1.Location = New System.Drawing.Point(0, 0)
            Me.Panel1.Name = "Panel1"
            Me.Panel1.Padding = New System.Windows.Forms.Padding(10)
            Me.Panel1.Size = New System.Drawing.Size(286, 283)
            Me.Panel1.TabIndex = 4
            '
            'frmSeleccionar
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.Controls.Add(Me.Panel1)
            Me.Name = "frmSeleccionar"
            Me.Size = New System.Drawing.Size(286, 283)
            Me.ResumeLayout(False)

        End Sub
        Friend WithEvents Panel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    End Class
End Namespace
