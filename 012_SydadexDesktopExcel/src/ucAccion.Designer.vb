<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucAccion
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
        Me.grpDatainput = New System.Windows.Forms.GroupBox()
        Me.chkDatainput = New System.Windows.Forms.CheckedListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtAccion = New System.Windows.Forms.TextBox()
        Me.txtCatalogo = New System.Windows.Forms.TextBox()
        Me.btnCatalogo = New System.Windows.Forms.Button()
        Me.btnAccion = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Tabpagge = New System.Windows.Forms.TabPage()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPreaccion = New System.Windows.Forms.TabPage()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PanelPreparametros = New System.Windows.Forms.Panel()
        Me.txtPrecatalogo = New System.Windows.Forms.TextBox()
        Me.txtPreaccion = New System.Windows.Forms.TextBox()
        Me.btnPreaccion = New System.Windows.Forms.Button()
        Me.btnPrecatalogo = New System.Windows.Forms.Button()
        Me.lblPreparametros = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TabAccionFila = New System.Windows.Forms.TabPage()
        Me.PanelParametros = New System.Windows.Forms.Panel()
        Me.lblParametros = New System.Windows.Forms.Label()
        Me.TabPostaccion = New System.Windows.Forms.TabPage()
        Me.lblPostparametros = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PanelPostParametros = New System.Windows.Forms.Panel()
        Me.txtPostCatalogo = New System.Windows.Forms.TextBox()
        Me.txtPostaccion = New System.Windows.Forms.TextBox()
        Me.btnPostAccion = New System.Windows.Forms.Button()
        Me.btnPostCatalogo = New System.Windows.Forms.Button()
        Me.TabDatainput = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioTodo = New System.Windows.Forms.RadioButton()
        Me.RadioHoja = New System.Windows.Forms.RadioButton()
        Me.RadioConsulta = New System.Windows.Forms.RadioButton()
        Me.RadioNada = New System.Windows.Forms.RadioButton()
        Me.grpDatainput.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.Tabpagge.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPreaccion.SuspendLayout()
        Me.TabAccionFila.SuspendLayout()
        Me.TabPostaccion.SuspendLayout()
        Me.TabDatainput.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpDatainput
        '
        Me.grpDatainput.Controls.Add(Me.chkDatainput)
        Me.grpDatainput.Location = New System.Drawing.Point(15, 18)
        Me.grpDatainput.Name = "grpDatainput"
        Me.grpDatainput.Size = New System.Drawing.Size(172, 232)
        Me.grpDatainput.TabIndex = 0
        Me.grpDatainput.TabStop = False
        Me.grpDatainput.Text = "Columnas Data-input"
        '
        'chkDatainput
        '
        Me.chkDatainput.FormattingEnabled = True
        Me.chkDatainput.Location = New System.Drawing.Point(15, 29)
        Me.chkDatainput.Name = "chkDatainput"
        Me.chkDatainput.Size = New System.Drawing.Size(143, 184)
        Me.chkDatainput.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Catálogo:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(99, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Acción de negocio:"
        '
        'txtAccion
        '
        Me.txtAccion.Location = New System.Drawing.Point(18, 74)
        Me.txtAccion.Name = "txtAccion"
        Me.txtAccion.ReadOnly = True
        Me.txtAccion.Size = New System.Drawing.Size(227, 20)
        Me.txtAccion.TabIndex = 2
        '
        'txtCatalogo
        '
        Me.txtCatalogo.Location = New System.Drawing.Point(18, 29)
        Me.txtCatalogo.Name = "txtCatalogo"
        Me.txtCatalogo.ReadOnly = True
        Me.txtCatalogo.Size = New System.Drawing.Size(222, 20)
        Me.txtCatalogo.TabIndex = 2
        '
        'btnCatalogo
        '
        Me.btnCatalogo.Location = New System.Drawing.Point(251, 26)
        Me.btnCatalogo.Name = "btnCatalogo"
        Me.btnCatalogo.Size = New System.Drawing.Size(28, 23)
        Me.btnCatalogo.TabIndex = 3
        Me.btnCatalogo.Text = "..."
        Me.btnCatalogo.UseVisualStyleBackColor = True
        '
        'btnAccion
        '
        Me.btnAccion.Location = New System.Drawing.Point(251, 71)
        Me.btnAccion.Name = "btnAccion"
        Me.btnAccion.Size = New System.Drawing.Size(28, 23)
        Me.btnAccion.TabIndex = 3
        Me.btnAccion.Text = "..."
        Me.btnAccion.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.Tabpagge)
        Me.TabControl1.Controls.Add(Me.TabDatainput)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(20, 20)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(496, 355)
        Me.TabControl1.TabIndex = 4
        '
        'Tabpagge
        '
        Me.Tabpagge.Controls.Add(Me.TabControl2)
        Me.Tabpagge.Location = New System.Drawing.Point(4, 22)
        Me.Tabpagge.Name = "Tabpagge"
        Me.Tabpagge.Padding = New System.Windows.Forms.Padding(3)
        Me.Tabpagge.Size = New System.Drawing.Size(488, 329)
        Me.Tabpagge.TabIndex = 0
        Me.Tabpagge.Text = "Acción"
        Me.Tabpagge.UseVisualStyleBackColor = True
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPreaccion)
        Me.TabControl2.Controls.Add(Me.TabAccionFila)
        Me.TabControl2.Controls.Add(Me.TabPostaccion)
        Me.TabControl2.Location = New System.Drawing.Point(19, 18)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(444, 292)
        Me.TabControl2.TabIndex = 5
        '
        'TabPreaccion
        '
        Me.TabPreaccion.Controls.Add(Me.Label3)
        Me.TabPreaccion.Controls.Add(Me.PanelPreparametros)
        Me.TabPreaccion.Controls.Add(Me.txtPrecatalogo)
        Me.TabPreaccion.Controls.Add(Me.txtPreaccion)
        Me.TabPreaccion.Controls.Add(Me.btnPreaccion)
        Me.TabPreaccion.Controls.Add(Me.btnPrecatalogo)
        Me.TabPreaccion.Controls.Add(Me.lblPreparametros)
        Me.TabPreaccion.Controls.Add(Me.Label5)
        Me.TabPreaccion.Location = New System.Drawing.Point(4, 22)
        Me.TabPreaccion.Name = "TabPreaccion"
        Me.TabPreaccion.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPreaccion.Size = New System.Drawing.Size(436, 266)
        Me.TabPreaccion.TabIndex = 1
        Me.TabPreaccion.Text = "Acción inicial"
        Me.TabPreaccion.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Catálogo:"
        '
        'PanelPreparametros
        '
        Me.PanelPreparametros.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelPreparametros.AutoScroll = True
        Me.PanelPreparametros.Location = New System.Drawing.Point(18, 126)
        Me.PanelPreparametros.Name = "PanelPreparametros"
        Me.PanelPreparametros.Size = New System.Drawing.Size(399, 121)
        Me.PanelPreparametros.TabIndex = 12
        '
        'txtPrecatalogo
        '
        Me.txtPrecatalogo.Location = New System.Drawing.Point(18, 29)
        Me.txtPrecatalogo.Name = "txtPrecatalogo"
        Me.txtPrecatalogo.ReadOnly = True
        Me.txtPrecatalogo.Size = New System.Drawing.Size(222, 20)
        Me.txtPrecatalogo.TabIndex = 9
        '
        'txtPreaccion
        '
        Me.txtPreaccion.Location = New System.Drawing.Point(18, 74)
        Me.txtPreaccion.Name = "txtPreaccion"
        Me.txtPreaccion.ReadOnly = True
        Me.txtPreaccion.Size = New System.Drawing.Size(227, 20)
        Me.txtPreaccion.TabIndex = 8
        '
        'btnPreaccion
        '
        Me.btnPreaccion.Location = New System.Drawing.Point(251, 71)
        Me.btnPreaccion.Name = "btnPreaccion"
        Me.btnPreaccion.Size = New System.Drawing.Size(28, 23)
        Me.btnPreaccion.TabIndex = 10
        Me.btnPreaccion.Text = "..."
        Me.btnPreaccion.UseVisualStyleBackColor = True
        '
        'btnPrecatalogo
        '
        Me.btnPrecatalogo.Location = New System.Drawing.Point(251, 26)
        Me.btnPrecatalogo.Name = "btnPrecatalogo"
        Me.btnPrecatalogo.Size = New System.Drawing.Size(28, 23)
        Me.btnPrecatalogo.TabIndex = 11
        Me.btnPrecatalogo.Text = "..."
        Me.btnPrecatalogo.UseVisualStyleBackColor = True
        '
        'lblPreparametros
        '
        Me.lblPreparametros.AutoSize = True
        Me.lblPreparametros.Location = New System.Drawing.Point(15, 108)
        Me.lblPreparametros.Name = "lblPreparametros"
        Me.lblPreparametros.Size = New System.Drawing.Size(63, 13)
        Me.lblPreparametros.TabIndex = 6
        Me.lblPreparametros.Text = "Parámetros:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(99, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Acción de negocio:"
        '
        'TabAccionFila
        '
        Me.TabAccionFila.Controls.Add(Me.Label1)
        Me.TabAccionFila.Controls.Add(Me.PanelParametros)
        Me.TabAccionFila.Controls.Add(Me.txtCatalogo)
        Me.TabAccionFila.Controls.Add(Me.txtAccion)
        Me.TabAccionFila.Controls.Add(Me.btnAccion)
        Me.TabAccionFila.Controls.Add(Me.btnCatalogo)
        Me.TabAccionFila.Controls.Add(Me.lblParametros)
        Me.TabAccionFila.Controls.Add(Me.Label2)
        Me.TabAccionFila.Location = New System.Drawing.Point(4, 22)
        Me.TabAccionFila.Name = "TabAccionFila"
        Me.TabAccionFila.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAccionFila.Size = New System.Drawing.Size(436, 266)
        Me.TabAccionFila.TabIndex = 0
        Me.TabAccionFila.Text = "Acción fila"
        Me.TabAccionFila.UseVisualStyleBackColor = True
        '
        'PanelParametros
        '
        Me.PanelParametros.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelParametros.AutoScroll = True
        Me.PanelParametros.Location = New System.Drawing.Point(18, 126)
        Me.PanelParametros.Name = "PanelParametros"
        Me.PanelParametros.Size = New System.Drawing.Size(399, 121)
        Me.PanelParametros.TabIndex = 4
        '
        'lblParametros
        '
        Me.lblParametros.AutoSize = True
        Me.lblParametros.Location = New System.Drawing.Point(15, 108)
        Me.lblParametros.Name = "lblParametros"
        Me.lblParametros.Size = New System.Drawing.Size(63, 13)
        Me.lblParametros.TabIndex = 1
        Me.lblParametros.Text = "Parámetros:"
        '
        'TabPostaccion
        '
        Me.TabPostaccion.Controls.Add(Me.lblPostparametros)
        Me.TabPostaccion.Controls.Add(Me.Label8)
        Me.TabPostaccion.Controls.Add(Me.Label6)
        Me.TabPostaccion.Controls.Add(Me.PanelPostParametros)
        Me.TabPostaccion.Controls.Add(Me.txtPostCatalogo)
        Me.TabPostaccion.Controls.Add(Me.txtPostaccion)
        Me.TabPostaccion.Controls.Add(Me.btnPostAccion)
        Me.TabPostaccion.Controls.Add(Me.btnPostCatalogo)
        Me.TabPostaccion.Location = New System.Drawing.Point(4, 22)
        Me.TabPostaccion.Name = "TabPostaccion"
        Me.TabPostaccion.Size = New System.Drawing.Size(436, 266)
        Me.TabPostaccion.TabIndex = 2
        Me.TabPostaccion.Text = "Acción final"
        Me.TabPostaccion.UseVisualStyleBackColor = True
        '
        'lblPostparametros
        '
        Me.lblPostparametros.AutoSize = True
        Me.lblPostparametros.Location = New System.Drawing.Point(15, 108)
        Me.lblPostparametros.Name = "lblPostparametros"
        Me.lblPostparametros.Size = New System.Drawing.Size(63, 13)
        Me.lblPostparametros.TabIndex = 20
        Me.lblPostparametros.Text = "Parámetros:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(15, 57)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(99, 13)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "Acción de negocio:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(15, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(52, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Catálogo:"
        '
        'PanelPostParametros
        '
        Me.PanelPostParametros.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelPostParametros.AutoScroll = True
        Me.PanelPostParametros.Location = New System.Drawing.Point(18, 126)
        Me.PanelPostParametros.Name = "PanelPostParametros"
        Me.PanelPostParametros.Size = New System.Drawing.Size(399, 121)
        Me.PanelPostParametros.TabIndex = 18
        '
        'txtPostCatalogo
        '
        Me.txtPostCatalogo.Location = New System.Drawing.Point(18, 29)
        Me.txtPostCatalogo.Name = "txtPostCatalogo"
        Me.txtPostCatalogo.ReadOnly = True
        Me.txtPostCatalogo.Size = New System.Drawing.Size(222, 20)
        Me.txtPostCatalogo.TabIndex = 15
        '
        'txtPostaccion
        '
        Me.txtPostaccion.Location = New System.Drawing.Point(18, 74)
        Me.txtPostaccion.Name = "txtPostaccion"
        Me.txtPostaccion.ReadOnly = True
        Me.txtPostaccion.Size = New System.Drawing.Size(227, 20)
        Me.txtPostaccion.TabIndex = 14
        '
        'btnPostAccion
        '
        Me.btnPostAccion.Location = New System.Drawing.Point(251, 71)
        Me.btnPostAccion.Name = "btnPostAccion"
        Me.btnPostAccion.Size = New System.Drawing.Size(28, 23)
        Me.btnPostAccion.TabIndex = 16
        Me.btnPostAccion.Text = "..."
        Me.btnPostAccion.UseVisualStyleBackColor = True
        '
        'btnPostCatalogo
        '
        Me.btnPostCatalogo.Location = New System.Drawing.Point(251, 26)
        Me.btnPostCatalogo.Name = "btnPostCatalogo"
        Me.btnPostCatalogo.Size = New System.Drawing.Size(28, 23)
        Me.btnPostCatalogo.TabIndex = 17
        Me.btnPostCatalogo.Text = "..."
        Me.btnPostCatalogo.UseVisualStyleBackColor = True
        '
        'TabDatainput
        '
        Me.TabDatainput.Controls.Add(Me.GroupBox1)
        Me.TabDatainput.Controls.Add(Me.grpDatainput)
        Me.TabDatainput.Location = New System.Drawing.Point(4, 22)
        Me.TabDatainput.Name = "TabDatainput"
        Me.TabDatainput.Padding = New System.Windows.Forms.Padding(3)
        Me.TabDatainput.Size = New System.Drawing.Size(488, 329)
        Me.TabDatainput.TabIndex = 1
        Me.TabDatainput.Text = "Columnas data input"
        Me.TabDatainput.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioTodo)
        Me.GroupBox1.Controls.Add(Me.RadioHoja)
        Me.GroupBox1.Controls.Add(Me.RadioConsulta)
        Me.GroupBox1.Controls.Add(Me.RadioNada)
        Me.GroupBox1.Location = New System.Drawing.Point(207, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(267, 132)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Después de ejecutar la acción..."
        '
        'RadioTodo
        '
        Me.RadioTodo.AutoSize = True
        Me.RadioTodo.Location = New System.Drawing.Point(15, 91)
        Me.RadioTodo.Name = "RadioTodo"
        Me.RadioTodo.Size = New System.Drawing.Size(203, 17)
        Me.RadioTodo.TabIndex = 0
        Me.RadioTodo.TabStop = True
        Me.RadioTodo.Text = "Actualizar todas las consultas del libro"
        Me.RadioTodo.UseVisualStyleBackColor = True
        '
        'RadioHoja
        '
        Me.RadioHoja.AutoSize = True
        Me.RadioHoja.Location = New System.Drawing.Point(15, 68)
        Me.RadioHoja.Name = "RadioHoja"
        Me.RadioHoja.Size = New System.Drawing.Size(225, 17)
        Me.RadioHoja.TabIndex = 0
        Me.RadioHoja.TabStop = True
        Me.RadioHoja.Text = "Actualizar todas las consultas de esta hoja"
        Me.RadioHoja.UseVisualStyleBackColor = True
        '
        'RadioConsulta
        '
        Me.RadioConsulta.AutoSize = True
        Me.RadioConsulta.Location = New System.Drawing.Point(15, 42)
        Me.RadioConsulta.Name = "RadioConsulta"
        Me.RadioConsulta.Size = New System.Drawing.Size(137, 17)
        Me.RadioConsulta.TabIndex = 0
        Me.RadioConsulta.TabStop = True
        Me.RadioConsulta.Text = "Actualizar esta consulta"
        Me.RadioConsulta.UseVisualStyleBackColor = True
        '
        'RadioNada
        '
        Me.RadioNada.AutoSize = True
        Me.RadioNada.Location = New System.Drawing.Point(15, 19)
        Me.RadioNada.Name = "RadioNada"
        Me.RadioNada.Size = New System.Drawing.Size(171, 17)
        Me.RadioNada.TabIndex = 0
        Me.RadioNada.TabStop = True
        Me.RadioNada.Text = "No actualizar ninguna consulta"
        Me.RadioNada.UseVisualStyleBackColor = True
        '
        'ucAccion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "ucAccion"
        Me.Padding = New System.Windows.Forms.Padding(20)
        Me.Size = New System.Drawing.Size(536, 395)
        Me.grpDatainput.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.Tabpagge.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPreaccion.ResumeLayout(False)
        Me.TabPreaccion.PerformLayout()
        Me.TabAccionFila.ResumeLayout(False)
        Me.TabAccionFila.PerformLayout()
        Me.TabPostaccion.ResumeLayout(False)
        Me.TabPostaccion.PerformLayout()
        Me.TabDatainput.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpDatainput As GroupBox
    Friend WithEvents chkDatainput As CheckedListBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents txtAccion As TextBox
    Friend WithEvents txtCatalogo As TextBox
    Friend WithEvents btnCatalogo As Button
    Friend WithEvents btnAccion As Button
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents Tabpagge As TabPage
    Friend WithEvents PanelParametros As Panel
    Friend WithEvents lblParametros As Label
    Friend WithEvents TabDatainput As TabPage
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents RadioTodo As RadioButton
    Friend WithEvents RadioHoja As RadioButton
    Friend WithEvents RadioConsulta As RadioButton
    Friend WithEvents RadioNada As RadioButton
    Friend WithEvents TabControl2 As TabControl
    Friend WithEvents TabAccionFila As TabPage
    Friend WithEvents TabPreaccion As TabPage
    Friend WithEvents Label3 As Label
    Friend WithEvents PanelPreparametros As Panel
    Friend WithEvents txtPrecatalogo As TextBox
    Friend WithEvents txtPreaccion As TextBox
    Friend WithEvents btnPreaccion As Button
    Friend WithEvents btnPrecatalogo As Button
    Friend WithEvents lblPreparametros As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents TabPostaccion As TabPage
    Friend WithEvents Label6 As Label
    Friend WithEvents PanelPostParametros As Panel
    Friend WithEvents txtPostCatalogo As TextBox
    Friend WithEvents txtPostaccion As TextBox
    Friend WithEvents btnPostAccion As Button
    Friend WithEvents btnPostCatalogo As Button
    Friend WithEvents lblPostparametros As Label
    Friend WithEvents Label8 As Label
End Class
