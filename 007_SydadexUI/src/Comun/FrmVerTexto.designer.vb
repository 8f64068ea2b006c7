Namespace Comun
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmVerTexto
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
        btnAbrir = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        txtTexto = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        btnGuardar = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        btnPortaPapeles = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        SaveFileDialog1 = New SaveFileDialog()
        SuspendLayout()
        ' 
        ' btnAbrir
        ' 
        btnAbrir.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        btnAbrir.Location = New Drawing.Point(15, 277)
        btnAbrir.Name = "btnAbrir"
        btnAbrir.Size = New Drawing.Size(72, 32)
        btnAbrir.TabIndex = 0
        btnAbrir.Values.Text = "Abrir"
        ' 
        ' txtTexto
        ' 
        txtTexto.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        txtTexto.Font = New Drawing.Font("Courier New", 9.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(0))
        txtTexto.Location = New Drawing.Point(15, 15)
        txtTexto.Multiline = True
        txtTexto.Name = "txtTexto"
        txtTexto.ReadOnly = True
        txtTexto.ScrollBars = ScrollBars.Vertical
        txtTexto.Size = New Drawing.Size(465, 256)
        txtTexto.TabIndex = 3
        ' 
        ' btnGuardar
        ' 
        btnGuardar.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        btnGuardar.Location = New Drawing.Point(104, 277)
        btnGuardar.Name = "btnGuardar"
        btnGuardar.Size = New Drawing.Size(130, 32)
        btnGuardar.TabIndex = 0
        btnGuardar.Values.Text = "Guardar como..."
        ' 
        ' btnPortaPapeles
        ' 
        btnPortaPapeles.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        btnPortaPapeles.Location = New Drawing.Point(251, 277)
        btnPortaPapeles.Name = "btnPortaPapeles"
        btnPortaPapeles.Size = New Drawing.Size(144, 32)
        btnPortaPapeles.TabIndex = 0
        btnPortaPapeles.Values.Text = "Copiar en portapapeles"
        ' 
        ' SaveFileDialog1
        ' 
        SaveFileDialog1.Filter = "Archivos de texto|*.txt|Código SQL|*.sql"
        ' 
        ' FrmVerTexto
        ' 
        AutoScaleDimensions = New Drawing.SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        Controls.Add(btnAbrir)
        Controls.Add(txtTexto)
        Controls.Add(btnGuardar)
        Controls.Add(btnPortaPapeles)
        Name = "FrmVerTexto"
        Size = New Drawing.Size(498, 323)
        ResumeLayout(False)
        PerformLayout()
    End Sub
    Friend WithEvents btnAbrir As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtTexto As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btnGuardar As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnPortaPapeles As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
End Class
End Namespace
