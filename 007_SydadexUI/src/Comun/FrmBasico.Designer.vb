Namespace Comun
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmBasico
   Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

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
      Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
      Me.PanelCentro = New ComponentFactory.Krypton.Toolkit.KryptonPanel
      Me.PanelInferior = New ComponentFactory.Krypton.Toolkit.KryptonPanel
      Me.KryptonBorderEdge1 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
      Me.btnCancelar = New ComponentFactory.Krypton.Toolkit.KryptonButton
      Me.btnAceptar = New ComponentFactory.Krypton.Toolkit.KryptonButton
      Me.PanelSuperior = New ComponentFactory.Krypton.Toolkit.KryptonPanel
      Me.KryptonBorderEdge2 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
      Me.lblTitulo = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
      Me.pic = New System.Windows.Forms.PictureBox
      CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.KryptonPanel.SuspendLayout()
      CType(Me.PanelCentro, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.PanelInferior, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.PanelInferior.SuspendLayout()
      CType(Me.PanelSuperior, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.PanelSuperior.SuspendLayout()
      CType(Me.pic, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.SuspendLayout()
      '
      'KryptonPanel
      '
      Me.KryptonPanel.Controls.Add(Me.PanelCentro)
      Me.KryptonPanel.Controls.Add(Me.PanelInferior)
      Me.KryptonPanel.Controls.Add(Me.PanelSuperior)
      Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
      Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
      Me.KryptonPanel.Name = "KryptonPanel"
      Me.KryptonPanel.Size = New System.Drawing.Size(454, 315)
      Me.KryptonPanel.TabIndex = 0
      '
      'PanelCentro
      '
      Me.PanelCentro.Dock = System.Windows.Forms.DockStyle.Fill
      Me.PanelCentro.Location = New System.Drawing.Point(0, 83)
      Me.PanelCentro.Name = "PanelCentro"
      Me.PanelCentro.Size = New System.Drawing.Size(454, 184)
      Me.PanelCentro.TabIndex = 8
      '
      'PanelInferior
      '
      Me.PanelInferior.Controls.Add(Me.KryptonBorderEdge1)
      Me.PanelInferior.Controls.Add(Me.btnCancelar)
      Me.PanelInferior.Controls.Add(Me.btnAceptar)
      Me.PanelInferior.Dock = System.Windows.Forms.DockStyle.Bottom
      Me.PanelInferior.Location = New System.Drawing.Point(0, 267)
      Me.PanelInferior.Name = "PanelInferior"
      Me.PanelInferior.PanelBackStyle = CType(58, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
      Me.PanelInferior.Size = New System.Drawing.Size(454, 48)
      Me.PanelInferior.TabIndex = 9
      '
      'KryptonBorderEdge1
      '
      Me.KryptonBorderEdge1.AutoSize = False
      Me.KryptonBorderEdge1.Dock = System.Windows.Forms.DockStyle.Top
      Me.KryptonBorderEdge1.Location = New System.Drawing.Point(0, 0)
      Me.KryptonBorderEdge1.Name = "KryptonBorderEdge1"
      Me.KryptonBorderEdge1.Size = New System.Drawing.Size(454, 2)
      Me.KryptonBorderEdge1.Text = "KryptonBorderEdge1"
      '
      'btnCancelar
      '
      Me.btnCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.btnCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
      Me.btnCancelar.Location = New System.Drawing.Point(327, 9)
      Me.btnCancelar.Name = "btnCancelar"
      Me.btnCancelar.Size = New System.Drawing.Size(118, 31)
      Me.btnCancelar.TabIndex = 101
      Me.btnCancelar.Values.Text = "Cancelar"
      '
      'btnAceptar
      '
      Me.btnAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.btnAceptar.Location = New System.Drawing.Point(194, 9)
      Me.btnAceptar.Name = "btnAceptar"
      Me.btnAceptar.Size = New System.Drawing.Size(118, 31)
      Me.btnAceptar.TabIndex = 100
      Me.btnAceptar.Values.Text = "Aceptar"
      '
      'PanelSuperior
      '
      Me.PanelSuperior.BackColor = System.Drawing.Color.White
      Me.PanelSuperior.Controls.Add(Me.KryptonBorderEdge2)
      Me.PanelSuperior.Controls.Add(Me.lblTitulo)
      Me.PanelSuperior.Controls.Add(Me.pic)
      Me.PanelSuperior.Dock = System.Windows.Forms.DockStyle.Top
      Me.PanelSuperior.Location = New System.Drawing.Point(0, 0)
      Me.PanelSuperior.Name = "PanelSuperior"
      Me.PanelSuperior.PanelBackStyle = CType(34, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
      Me.PanelSuperior.Size = New System.Drawing.Size(454, 83)
      Me.PanelSuperior.TabIndex = 4
      '
      'KryptonBorderEdge2
      '
      Me.KryptonBorderEdge2.AutoSize = False
      Me.KryptonBorderEdge2.Dock = System.Windows.Forms.DockStyle.Bottom
      Me.KryptonBorderEdge2.Location = New System.Drawing.Point(0, 81)
      Me.KryptonBorderEdge2.Name = "KryptonBorderEdge2"
      Me.KryptonBorderEdge2.Size = New System.Drawing.Size(454, 2)
      Me.KryptonBorderEdge2.Text = "KryptonBorderEdge2"
      '
      'lblTitulo
      '
      Me.lblTitulo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
               Or System.Windows.Forms.AnchorStyles.Left) _
               Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.lblTitulo.AutoSize = False
      Me.lblTitulo.Font = New System.Drawing.Font("Segoe UI", 9.0!)
      Me.lblTitulo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
      Me.lblTitulo.Location = New System.Drawing.Point(71, 16)
      Me.lblTitulo.Name = "lblTitulo"
      Me.lblTitulo.Size = New System.Drawing.Size(371, 48)
      Me.lblTitulo.Text = "Texto de prueba, texto de prueba, título del formulario"
      Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'pic
      '
      Me.pic.Location = New System.Drawing.Point(16, 16)
      Me.pic.Name = "pic"
      Me.pic.Size = New System.Drawing.Size(48, 48)
      Me.pic.TabIndex = 2
      Me.pic.TabStop = False
      '
      'FrmBasico
      '
      Me.AcceptButton = Me.btnAceptar
      Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
      Me.CancelButton = Me.btnCancelar
      Me.ClientSize = New System.Drawing.Size(454, 315)
      Me.Controls.Add(Me.KryptonPanel)
      Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
      Me.Name = "FrmBasico"
      Me.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
               Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
               Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
      Me.Text = "frmBasico2"
      CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
      Me.KryptonPanel.ResumeLayout(False)
      CType(Me.PanelCentro, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.PanelInferior, System.ComponentModel.ISupportInitialize).EndInit()
      Me.PanelInferior.ResumeLayout(False)
      CType(Me.PanelSuperior, System.ComponentModel.ISupportInitialize).EndInit()
      Me.PanelSuperior.ResumeLayout(False)
      CType(Me.pic, System.ComponentModel.ISupportInitialize).EndInit()
      Me.ResumeLayout(False)

	End Sub
  Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
	Friend WithEvents PanelSuperior As ComponentFactory.Krypton.Toolkit.KryptonPanel
	Friend WithEvents pic As System.Windows.Forms.PictureBox
	Friend WithEvents PanelCentro As ComponentFactory.Krypton.Toolkit.KryptonPanel
	Friend WithEvents PanelInferior As ComponentFactory.Krypton.Toolkit.KryptonPanel
	Friend WithEvents btnCancelar As ComponentFactory.Krypton.Toolkit.KryptonButton
	Friend WithEvents btnAceptar As ComponentFactory.Krypton.Toolkit.KryptonButton
	Friend WithEvents KryptonBorderEdge1 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
	Friend WithEvents KryptonBorderEdge2 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
	Friend WithEvents lblTitulo As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
End Class
End Namespace
