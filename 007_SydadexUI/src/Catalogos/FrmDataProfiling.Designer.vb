Namespace Catalogos
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDataProfiling
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDataProfiling))
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.TabDP = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.TabTabla = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.dgProfiling = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.TabGrafico = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        CType(Me.TabDP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDP.SuspendLayout()
        CType(Me.TabTabla, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabTabla.SuspendLayout()
        CType(Me.dgProfiling, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabGrafico, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabGrafico.SuspendLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabDP
        '
        Me.TabDP.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.TabDP.Button.ContextButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        resources.ApplyResources(Me.TabDP, "TabDP")
        Me.TabDP.Name = "TabDP"
        Me.TabDP.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.BarCheckButtonGroupInside
        Me.TabDP.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.TabTabla, Me.TabGrafico})
        Me.TabDP.SelectedIndex = 0
        '
        'TabTabla
        '
        Me.TabTabla.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabTabla.Controls.Add(Me.dgProfiling)
        Me.TabTabla.Flags = 65534
        Me.TabTabla.LastVisibleSet = True
        Me.TabTabla.MinimumSize = New System.Drawing.Size(50, 50)
        Me.TabTabla.Name = "TabTabla"
        resources.ApplyResources(Me.TabTabla, "TabTabla")
        Me.TabTabla.UniqueName = "7BC913F499974545CF937F151140C13A"
        '
        'dgProfiling
        '
        Me.dgProfiling.AllowUserToAddRows = False
        Me.dgProfiling.AllowUserToDeleteRows = False
        resources.ApplyResources(Me.dgProfiling, "dgProfiling")
        Me.dgProfiling.GridStyles.Style = ComponentFactory.Krypton.Toolkit.DataGridViewStyle.Mixed
        Me.dgProfiling.GridStyles.StyleBackground = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet
        Me.dgProfiling.Name = "dgProfiling"
        Me.dgProfiling.ReadOnly = True
        Me.dgProfiling.RowHeadersVisible = False
        '
        'TabGrafico
        '
        Me.TabGrafico.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabGrafico.Controls.Add(Me.Chart1)
        Me.TabGrafico.Flags = 65534
        Me.TabGrafico.LastVisibleSet = True
        Me.TabGrafico.MinimumSize = New System.Drawing.Size(50, 50)
        Me.TabGrafico.Name = "TabGrafico"
        resources.ApplyResources(Me.TabGrafico, "TabGrafico")
        Me.TabGrafico.UniqueName = "14AE98B97A8F4B143FA43C54223BE9B7"
        '
        'Chart1
        '
        Me.Chart1.AllowDrop = True
        Me.Chart1.BorderlineWidth = 10
        ChartArea1.BackColor = System.Drawing.Color.White
        ChartArea1.Name = "Default"
        Me.Chart1.ChartAreas.Add(ChartArea1)
        resources.ApplyResources(Me.Chart1, "Chart1")
        Legend1.Name = "Default"
        Me.Chart1.Legends.Add(Legend1)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.EarthTones
        Series1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Series1.BorderWidth = 2
        Series1.ChartArea = "Default"
        Series1.Legend = "Default"
        Series1.MarkerBorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Series1.Name = "Serie"
        Series1.ShadowOffset = 1
        Series1.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Double
        Series1.YValuesPerPoint = 10
        Series1.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Double
        Me.Chart1.Series.Add(Series1)
        '
        'FrmDataProfiling
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabDP)
        Me.Name = "FrmDataProfiling"
        CType(Me.TabDP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDP.ResumeLayout(False)
        CType(Me.TabTabla, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabTabla.ResumeLayout(False)
        CType(Me.dgProfiling, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabGrafico, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabGrafico.ResumeLayout(False)
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabDP As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents TabTabla As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents TabGrafico As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents dgProfiling As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
End Class
End Namespace
