Namespace EditorAplicaciones
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class frmVentanaLov
	Inherits System.Windows.Forms.UserControl

#Region "Código generado por el Diseñador de Windows Forms "

	'UserControl reemplaza a Dispose para limpiar la lista de componentes.
	<System.Diagnostics.DebuggerNonUserCode()>
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		Try
			If disposing Then
				If Not (components Is Nothing) Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub

	'Requerido por el Diseñador de Windows Forms
	Private components As System.ComponentModel.IContainer

	Friend WithEvents lblValorSeleccionado As ComponentFactory.Krypton.Toolkit.KryptonLabel
	Friend WithEvents KryptonListBox1 As ComponentFactory.Krypton.Toolkit.KryptonListBox
	Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
	Friend WithEvents txtBuscar As ComponentFactory.Krypton.Toolkit.KryptonTextBox

	'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
	'Se puede modificar usando el Diseñador de Windows Forms.  
	'No lo modifique con el editor de código.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.lblValorSeleccionado = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
		Me.KryptonListBox1 = New ComponentFactory.Krypton.Toolkit.KryptonListBox()
		Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
		Me.txtBuscar = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
		Me.SuspendLayout()
		'
		'lblValorSeleccionado
		'
		Me.lblValorSeleccionado.Location = New System.Drawing.Point(14, 16)
		Me.lblValorSeleccionado.Name = "lblValorSeleccionado"
		Me.lblValorSeleccionado.Size = New System.Drawing.Size(113, 16)
		Me.lblValorSeleccionado.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblValorSeleccionado.TabIndex = 0
		Me.lblValorSeleccionado.Values.Text = "Valor seleccionado:"
		'
		'KryptonListBox1
		'
		Me.KryptonListBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.KryptonListBox1.Location = New System.Drawing.Point(14, 38)
		Me.KryptonListBox1.Name = "KryptonListBox1"
		Me.KryptonListBox1.Size = New System.Drawing.Size(290, 345)
		Me.KryptonListBox1.TabIndex = 2
		'
		'KryptonLabel1
		'
		Me.KryptonLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.KryptonLabel1.Location = New System.Drawing.Point(14, 401)
		Me.KryptonLabel1.Name = "KryptonLabel1"
		Me.KryptonLabel1.Size = New System.Drawing.Size(49, 20)
		Me.KryptonLabel1.TabIndex = 0
		Me.KryptonLabel1.Values.Text = "Buscar:"
		'
		'txtBuscar
		'
		Me.txtBuscar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtBuscar.Location = New System.Drawing.Point(88, 401)
		Me.txtBuscar.Name = "txtBuscar"
		Me.txtBuscar.Size = New System.Drawing.Size(216, 20)
		Me.txtBuscar.TabIndex = 1
		'
		'frmVentanaLov
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.Controls.Add(Me.KryptonListBox1)
		Me.Controls.Add(Me.txtBuscar)
		Me.Controls.Add(Me.KryptonLabel1)
		Me.Controls.Add(Me.lblValorSeleccionado)
		Me.Name = "frmVentanaLov"
		Me.Size = New System.Drawing.Size(320, 439)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub

#End Region

End Class
End Namespace
