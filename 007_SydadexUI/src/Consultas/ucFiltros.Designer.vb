Namespace Consultas
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucFiltro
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucFiltro))
        Me.SplitContainer1 = New ComponentFactory.Krypton.Toolkit.KryptonSplitContainer()
        Me.TabControl1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.TabListaLOV = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.PanelListaLOV = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.SplitListaLOV = New ComponentFactory.Krypton.Toolkit.KryptonSplitContainer()
        Me.txtBuscar1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.Label2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnAdd1 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnRemove1 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.listLOV1 = New ComponentFactory.Krypton.Toolkit.KryptonListBox()
        Me.Label4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ListaSeleccion1 = New ComponentFactory.Krypton.Toolkit.KryptonListBox()
        Me.lblValSel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TabLista = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.PanelLista = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.ListaSeleccion2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.Label3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TabValorLOV = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.PanelValorLOV = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.SplitContainer2 = New ComponentFactory.Krypton.Toolkit.KryptonSplitContainer()
        Me.txtBuscar2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.Label5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnAdd2 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.listLOV2 = New ComponentFactory.Krypton.Toolkit.KryptonListBox()
        Me.Label7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.MonthCalendar2 = New System.Windows.Forms.MonthCalendar()
        Me.txtValorSeleccionado1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.Label8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TabValor = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.PanelValor = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonSplitContainer1 = New ComponentFactory.Krypton.Toolkit.KryptonSplitContainer()
        Me.Label1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtValorSeleccionado2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.MonthCalendar1 = New System.Windows.Forms.MonthCalendar()
        Me.MonthCalendar3 = New System.Windows.Forms.MonthCalendar()
        Me.lblEntre = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtValorSeleccionadoEntre = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.TabNada = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.PanelNada = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.btnMostrarLOV = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        CType(Me.TabListaLOV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabListaLOV.SuspendLayout()
        CType(Me.PanelListaLOV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelListaLOV.SuspendLayout()
        CType(Me.SplitListaLOV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitListaLOV.Panel1.SuspendLayout()
        Me.SplitListaLOV.Panel2.SuspendLayout()
        Me.SplitListaLOV.SuspendLayout()
        CType(Me.TabLista, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabLista.SuspendLayout()
        CType(Me.PanelLista, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelLista.SuspendLayout()
        CType(Me.TabValorLOV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabValorLOV.SuspendLayout()
        CType(Me.PanelValorLOV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelValorLOV.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.TabValor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabValor.SuspendLayout()
        CType(Me.PanelValor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelValor.SuspendLayout()
        CType(Me.KryptonSplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonSplitContainer1.Panel1.SuspendLayout()
        Me.KryptonSplitContainer1.Panel2.SuspendLayout()
        Me.KryptonSplitContainer1.SuspendLayout()
        CType(Me.TabNada, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabNada.SuspendLayout()
        CType(Me.PanelNada, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.SplitContainer1, "SplitContainer1")
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TabControl1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnMostrarLOV)
        '
        'TabControl1
        '
        Me.TabControl1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.TabControl1.Button.ContextButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.TabListaLOV, Me.TabLista, Me.TabValorLOV, Me.TabValor, Me.TabNada})
        Me.TabControl1.SelectedIndex = 2
        '
        'TabListaLOV
        '
        Me.TabListaLOV.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabListaLOV.Controls.Add(Me.PanelListaLOV)
        Me.TabListaLOV.Flags = 65534
        Me.TabListaLOV.LastVisibleSet = True
        Me.TabListaLOV.MinimumSize = New System.Drawing.Size(50, 50)
        Me.TabListaLOV.Name = "TabListaLOV"
        resources.ApplyResources(Me.TabListaLOV, "TabListaLOV")
        Me.TabListaLOV.UniqueName = "4FB12F3A2C0D42ECF6A8FAFAB73135A6"
        '
        'PanelListaLOV
        '
        Me.PanelListaLOV.Controls.Add(Me.SplitListaLOV)
        resources.ApplyResources(Me.PanelListaLOV, "PanelListaLOV")
        Me.PanelListaLOV.Name = "PanelListaLOV"
        '
        'SplitListaLOV
        '
        Me.SplitListaLOV.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.SplitListaLOV, "SplitListaLOV")
        Me.SplitListaLOV.Name = "SplitListaLOV"
        '
        'SplitListaLOV.Panel1
        '
        Me.SplitListaLOV.Panel1.Controls.Add(Me.txtBuscar1)
        Me.SplitListaLOV.Panel1.Controls.Add(Me.Label2)
        Me.SplitListaLOV.Panel1.Controls.Add(Me.btnAdd1)
        Me.SplitListaLOV.Panel1.Controls.Add(Me.btnRemove1)
        Me.SplitListaLOV.Panel1.Controls.Add(Me.listLOV1)
        Me.SplitListaLOV.Panel1.Controls.Add(Me.Label4)
        '
        'SplitListaLOV.Panel2
        '
        Me.SplitListaLOV.Panel2.Controls.Add(Me.ListaSeleccion1)
        Me.SplitListaLOV.Panel2.Controls.Add(Me.lblValSel)
        '
        'txtBuscar1
        '
        resources.ApplyResources(Me.txtBuscar1, "txtBuscar1")
        Me.txtBuscar1.Name = "txtBuscar1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.Label2.Values.Text = resources.GetString("Label2.Values.Text")
        '
        'btnAdd1
        '
        resources.ApplyResources(Me.btnAdd1, "btnAdd1")
        Me.btnAdd1.Name = "btnAdd1"
        Me.btnAdd1.Values.Text = resources.GetString("btnAdd1.Values.Text")
        '
        'btnRemove1
        '
        resources.ApplyResources(Me.btnRemove1, "btnRemove1")
        Me.btnRemove1.Name = "btnRemove1"
        Me.btnRemove1.Values.Text = resources.GetString("btnRemove1.Values.Text")
        '
        'listLOV1
        '
        resources.ApplyResources(Me.listLOV1, "listLOV1")
        Me.listLOV1.Name = "listLOV1"
        Me.listLOV1.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.Label4.Values.Text = resources.GetString("Label4.Values.Text")
        '
        'ListaSeleccion1
        '
        resources.ApplyResources(Me.ListaSeleccion1, "ListaSeleccion1")
        Me.ListaSeleccion1.Name = "ListaSeleccion1"
        Me.ListaSeleccion1.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        '
        'lblValSel
        '
        resources.ApplyResources(Me.lblValSel, "lblValSel")
        Me.lblValSel.Name = "lblValSel"
        Me.lblValSel.Values.Text = resources.GetString("lblValSel.Values.Text")
        '
        'TabLista
        '
        Me.TabLista.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabLista.Controls.Add(Me.PanelLista)
        Me.TabLista.Flags = 65534
        Me.TabLista.LastVisibleSet = True
        Me.TabLista.MinimumSize = New System.Drawing.Size(50, 50)
        Me.TabLista.Name = "TabLista"
        resources.ApplyResources(Me.TabLista, "TabLista")
        Me.TabLista.UniqueName = "2FDDCA37B24B4E11409A2F72EC085BDF"
        '
        'PanelLista
        '
        Me.PanelLista.Controls.Add(Me.ListaSeleccion2)
        Me.PanelLista.Controls.Add(Me.Label3)
        resources.ApplyResources(Me.PanelLista, "PanelLista")
        Me.PanelLista.Name = "PanelLista"
        '
        'ListaSeleccion2
        '
        resources.ApplyResources(Me.ListaSeleccion2, "ListaSeleccion2")
        Me.ListaSeleccion2.Name = "ListaSeleccion2"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.Label3.Values.Text = resources.GetString("Label3.Values.Text")
        '
        'TabValorLOV
        '
        Me.TabValorLOV.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabValorLOV.Controls.Add(Me.PanelValorLOV)
        Me.TabValorLOV.Flags = 65534
        Me.TabValorLOV.LastVisibleSet = True
        Me.TabValorLOV.MinimumSize = New System.Drawing.Size(50, 50)
        Me.TabValorLOV.Name = "TabValorLOV"
        resources.ApplyResources(Me.TabValorLOV, "TabValorLOV")
        Me.TabValorLOV.UniqueName = "76F1C76788AD4FB1DAB3878AD4563E06"
        '
        'PanelValorLOV
        '
        Me.PanelValorLOV.Controls.Add(Me.SplitContainer2)
        resources.ApplyResources(Me.PanelValorLOV, "PanelValorLOV")
        Me.PanelValorLOV.Name = "PanelValorLOV"
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.SplitContainer2, "SplitContainer2")
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.txtBuscar2)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label5)
        Me.SplitContainer2.Panel1.Controls.Add(Me.btnAdd2)
        Me.SplitContainer2.Panel1.Controls.Add(Me.listLOV2)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label7)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.MonthCalendar2)
        Me.SplitContainer2.Panel2.Controls.Add(Me.txtValorSeleccionado1)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label8)
        '
        'txtBuscar2
        '
        resources.ApplyResources(Me.txtBuscar2, "txtBuscar2")
        Me.txtBuscar2.Name = "txtBuscar2"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        Me.Label5.Values.Text = resources.GetString("Label5.Values.Text")
        '
        'btnAdd2
        '
        resources.ApplyResources(Me.btnAdd2, "btnAdd2")
        Me.btnAdd2.Name = "btnAdd2"
        Me.btnAdd2.Values.Text = resources.GetString("btnAdd2.Values.Text")
        '
        'listLOV2
        '
        resources.ApplyResources(Me.listLOV2, "listLOV2")
        Me.listLOV2.Name = "listLOV2"
        Me.listLOV2.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        Me.Label7.Values.Text = resources.GetString("Label7.Values.Text")
        '
        'MonthCalendar2
        '
        resources.ApplyResources(Me.MonthCalendar2, "MonthCalendar2")
        Me.MonthCalendar2.MaxSelectionCount = 1
        Me.MonthCalendar2.Name = "MonthCalendar2"
        '
        'txtValorSeleccionado1
        '
        resources.ApplyResources(Me.txtValorSeleccionado1, "txtValorSeleccionado1")
        Me.txtValorSeleccionado1.Name = "txtValorSeleccionado1"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        Me.Label8.Values.Text = resources.GetString("Label8.Values.Text")
        '
        'TabValor
        '
        Me.TabValor.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabValor.Controls.Add(Me.PanelValor)
        Me.TabValor.Flags = 65534
        Me.TabValor.LastVisibleSet = True
        Me.TabValor.MinimumSize = New System.Drawing.Size(50, 50)
        Me.TabValor.Name = "TabValor"
        resources.ApplyResources(Me.TabValor, "TabValor")
        Me.TabValor.UniqueName = "2AA03D259E3C41DA6C92DFF7FE010AA3"
        '
        'PanelValor
        '
        Me.PanelValor.Controls.Add(Me.KryptonSplitContainer1)
        resources.ApplyResources(Me.PanelValor, "PanelValor")
        Me.PanelValor.Name = "PanelValor"
        '
        'KryptonSplitContainer1
        '
        Me.KryptonSplitContainer1.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.KryptonSplitContainer1, "KryptonSplitContainer1")
        Me.KryptonSplitContainer1.Name = "KryptonSplitContainer1"
        '
        'KryptonSplitContainer1.Panel1
        '
        Me.KryptonSplitContainer1.Panel1.Controls.Add(Me.Label1)
        Me.KryptonSplitContainer1.Panel1.Controls.Add(Me.txtValorSeleccionado2)
        Me.KryptonSplitContainer1.Panel1.Controls.Add(Me.MonthCalendar1)
        '
        'KryptonSplitContainer1.Panel2
        '
        Me.KryptonSplitContainer1.Panel2.Controls.Add(Me.MonthCalendar3)
        Me.KryptonSplitContainer1.Panel2.Controls.Add(Me.lblEntre)
        Me.KryptonSplitContainer1.Panel2.Controls.Add(Me.txtValorSeleccionadoEntre)
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.Label1.Values.Text = resources.GetString("Label1.Values.Text")
        '
        'txtValorSeleccionado2
        '
        resources.ApplyResources(Me.txtValorSeleccionado2, "txtValorSeleccionado2")
        Me.txtValorSeleccionado2.Name = "txtValorSeleccionado2"
        '
        'MonthCalendar1
        '
        resources.ApplyResources(Me.MonthCalendar1, "MonthCalendar1")
        Me.MonthCalendar1.MaxSelectionCount = 1
        Me.MonthCalendar1.Name = "MonthCalendar1"
        '
        'MonthCalendar3
        '
        resources.ApplyResources(Me.MonthCalendar3, "MonthCalendar3")
        Me.MonthCalendar3.MaxSelectionCount = 1
        Me.MonthCalendar3.Name = "MonthCalendar3"
        '
        'lblEntre
        '
        resources.ApplyResources(Me.lblEntre, "lblEntre")
        Me.lblEntre.Name = "lblEntre"
        Me.lblEntre.Values.Text = resources.GetString("lblEntre.Values.Text")
        '
        'txtValorSeleccionadoEntre
        '
        resources.ApplyResources(Me.txtValorSeleccionadoEntre, "txtValorSeleccionadoEntre")
        Me.txtValorSeleccionadoEntre.Name = "txtValorSeleccionadoEntre"
        '
        'TabNada
        '
        Me.TabNada.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabNada.Controls.Add(Me.PanelNada)
        Me.TabNada.Flags = 65534
        Me.TabNada.LastVisibleSet = True
        Me.TabNada.MinimumSize = New System.Drawing.Size(50, 50)
        Me.TabNada.Name = "TabNada"
        resources.ApplyResources(Me.TabNada, "TabNada")
        Me.TabNada.UniqueName = "7460A3FE7BBA4EDBFCB77E8F3DFA8698"
        '
        'PanelNada
        '
        resources.ApplyResources(Me.PanelNada, "PanelNada")
        Me.PanelNada.Name = "PanelNada"
        '
        'btnMostrarLOV
        '
        resources.ApplyResources(Me.btnMostrarLOV, "btnMostrarLOV")
        Me.btnMostrarLOV.Name = "btnMostrarLOV"
        Me.btnMostrarLOV.Values.Text = resources.GetString("btnMostrarLOV.Values.Text")
        '
        'ucFiltro
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "ucFiltro"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        CType(Me.TabListaLOV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabListaLOV.ResumeLayout(False)
        CType(Me.PanelListaLOV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelListaLOV.ResumeLayout(False)
        Me.SplitListaLOV.Panel1.ResumeLayout(False)
        Me.SplitListaLOV.Panel1.PerformLayout()
        Me.SplitListaLOV.Panel2.ResumeLayout(False)
        Me.SplitListaLOV.Panel2.PerformLayout()
        CType(Me.SplitListaLOV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitListaLOV.ResumeLayout(False)
        CType(Me.TabLista, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabLista.ResumeLayout(False)
        CType(Me.PanelLista, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelLista.ResumeLayout(False)
        Me.PanelLista.PerformLayout()
        CType(Me.TabValorLOV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabValorLOV.ResumeLayout(False)
        CType(Me.PanelValorLOV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelValorLOV.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.PerformLayout()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.Panel2.PerformLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.TabValor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabValor.ResumeLayout(False)
        CType(Me.PanelValor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelValor.ResumeLayout(False)
        Me.KryptonSplitContainer1.Panel1.ResumeLayout(False)
        Me.KryptonSplitContainer1.Panel1.PerformLayout()
        Me.KryptonSplitContainer1.Panel2.ResumeLayout(False)
        Me.KryptonSplitContainer1.Panel2.PerformLayout()
        CType(Me.KryptonSplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonSplitContainer1.ResumeLayout(False)
        CType(Me.TabNada, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabNada.ResumeLayout(False)
        CType(Me.PanelNada, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents SplitContainer1 As ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
    Friend WithEvents TabControl1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents TabListaLOV As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents TabValor As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents btnMostrarLOV As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents PanelListaLOV As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents SplitListaLOV As ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
    Friend WithEvents TabNada As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents TabLista As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents PanelValor As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents PanelNada As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents PanelLista As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents MonthCalendar1 As System.Windows.Forms.MonthCalendar
    Friend WithEvents txtValorSeleccionado2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ListaSeleccion2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TabValorLOV As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents PanelValorLOV As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents SplitContainer2 As ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
    Friend WithEvents txtBuscar2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnAdd2 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents listLOV2 As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Friend WithEvents Label7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents MonthCalendar2 As System.Windows.Forms.MonthCalendar
    Friend WithEvents txtValorSeleccionado1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtBuscar1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnAdd1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnRemove1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents listLOV1 As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Friend WithEvents Label4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ListaSeleccion1 As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Friend WithEvents lblValSel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents MonthCalendar3 As System.Windows.Forms.MonthCalendar
    Friend WithEvents txtValorSeleccionadoEntre As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblEntre As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonSplitContainer1 As ComponentFactory.Krypton.Toolkit.KryptonSplitContainer

End Class
End Namespace
