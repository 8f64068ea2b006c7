' Detail form that edits a Plantilla. On load it shows the name, builds a preview control for the
' presentation type from twelve demo rows, binds the template's panel properties to it and shows
' them in a property grid. For charts, clicks switch the grid between the chart wrapper and the
' wrapper of the clicked axis held in DicEjes. Aceptar writes back only the name, while grid edits
' change the selected object directly.
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Core
Imports Sydadex.BI.Recursos
Imports System.Windows.Forms.DataVisualization.Charting
Imports Sydadex.UI.Comun

Namespace Recursos
<attBingoForm(TiposBase.Plantilla, "Plantilla", "Una plantilla define el tipo y formato de un panel. Defina las propiedades " & _
              "de esta plantilla.", Windows.Forms.FormBorderStyle.Fixed3D)> _
Friend Class FrmPlantilla
    Inherits System.Windows.Forms.UserControl
    Implements IBingoForm

    Private tablaDatos As New System.Data.DataTable
    Private Plantilla As Plantilla
    Private frmPropiedades As New PropertyGrid
    Private MiControl As Control
    ''' <summary>
    ''' Maps each of the main area's four axes to the wrapper the grid edits; it is filled only for
    ''' chart templates and read by Chart1_MouseDown.
    ''' </summary>
    Private DicEjes As New Dictionary(Of Axis, UI.PropiedadesGraficos.PropiedadesEje)
    Private WithEvents Chart1 As Chart
    Private PropiedadesChart As UI.PropiedadesGraficos.PropiedadesChart
    Public Sub New(miPlantilla As Plantilla)
        Plantilla = miPlantilla
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Always returns True; only the name is copied, because the property grid writes its edits
    ''' into the selected object as they are made.
    ''' </summary>
    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar
        Dim bOk As Boolean = True
        Plantilla.Nombre = Me.txtNombre.Text
        Return bOk
    End Function

    Private Sub frm_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim propiedades = CType(Plantilla.UI, UIPlantilla).PropiedadesPanelBase
        Me.PanelDemo.Visible = False
        Me.txtNombre.Text = Plantilla.Nombre
        UIHelpers.CargarComboEnum(Me.cboTipo, GetType(TiposPresentacion), Plantilla.TipoPresentacion)
        Me.cboTipo.Enabled = False

        Dim propiedadesFormatos As Propiedades = Plantilla.Propiedades

        ' Demo rows for the preview only: twelve months with values from 10 to 30, which are never
        ' written to the template.
        tablaDatos.Locale = System.Globalization.CultureInfo.CurrentCulture
        tablaDatos.Columns.Add("Mes", GetType(String))
        tablaDatos.Columns.Add("Valor", GetType(Integer))
        tablaDatos.Rows.Add("Enero", 10)
        tablaDatos.Rows.Add("Febrero", 12)
        tablaDatos.Rows.Add("Marzo", 14)
        tablaDatos.Rows.Add("Abril", 17)
        tablaDatos.Rows.Add("Mayo", 20)
        tablaDatos.Rows.Add("Junio", 21)
        tablaDatos.Rows.Add("Julio", 19)
        tablaDatos.Rows.Add("Agosto", 25)
        tablaDatos.Rows.Add("Septiembre", 27)
        tablaDatos.Rows.Add("Octubre", 28)
        tablaDatos.Rows.Add("Noviembre", 30)
        tablaDatos.Rows.Add("Diciembre", 25)

        ' Picks the preview from TipoPresentacion: a grid bound to the table, a chart, or a
        ' BingoGauge; any other type shows a message and leaves MiControl empty.
        Select Case Plantilla.TipoPresentacion
            Case TiposPresentacion.Tabla
                Dim Grid As New DataGridView
                Grid.DataSource = tablaDatos
                MiControl = Grid
            Case TiposPresentacion.Grafico
                Dim serie As String = "demo"
                Me.Chart1 = New Chart
                Chart1.SuppressExceptions = True
                Dim area = Chart1.ChartAreas.Add("AreaPrincipal")
                MiControl = Chart1
                ' The chart and each of the four axes get a wrapper tied to its own section of
                ' Plantilla.Propiedades, keyed EjeX, EjeX2, EjeY and EjeY2.
                Me.PropiedadesChart = New PropiedadesGraficos.PropiedadesChart(Chart1, area, propiedadesFormatos)
                Me.DicEjes.Add(area.AxisX, New PropiedadesGraficos.PropiedadesEje(area.AxisX, propiedadesFormatos.Item("EjeX")))
                Me.DicEjes.Add(area.AxisX2, New PropiedadesGraficos.PropiedadesEje(area.AxisX2, propiedadesFormatos.Item("EjeX2")))
                Me.DicEjes.Add(area.AxisY, New PropiedadesGraficos.PropiedadesEje(area.AxisY, propiedadesFormatos.Item("EjeY")))
                Me.DicEjes.Add(area.AxisY2, New PropiedadesGraficos.PropiedadesEje(area.AxisY2, propiedadesFormatos.Item("EjeY2")))
                Me.Chart1.Series.Add(serie)
                ' Series styling comes from the template before binding, which takes X values from
                ' Mes and Y values from Valor.
                propiedades.PegarFormatoSerie(Me.Chart1.Series(0))
                Me.Chart1.Series(0).Points.DataBind(tablaDatos.DefaultView, "Mes", "Valor", "")
            Case TiposPresentacion.Medidor
                Me.MiControl = New UI.Controles.BingoGauge
            Case Else
                Box.MensajeInfo("Formulario no preparado para este tipo de plantilla")
        End Select
        ' The other kinds have no sample control: only their properties are shown.
        If MiControl IsNot Nothing Then
            MiControl.Dock = DockStyle.Fill
            propiedades.VincularA(Me.MiControl)
        End If

        Me.SplitContainer1.Panel1.Controls.Add(frmPropiedades)
        frmPropiedades.Dock = DockStyle.Fill
        If propiedades IsNot Nothing Then
            frmPropiedades.SelectedObject = propiedades
        End If
        Me.SplitContainer1.Panel2.Controls.Add(MiControl)
    End Sub


    Public Sub Cancelar() Implements IBingoForm.Cancelar

    End Sub

    ''' <summary>
    ''' Checks run in order and the first match wins: empty background selects the chart wrapper, a
    ''' data point only warns, axis labels select that axis's wrapper, and any other hit in the
    ''' chart area selects the chart wrapper; other hits change nothing.
    ''' </summary>
    Private Sub Chart1_MouseDown(sender As Object, e As MouseEventArgs) Handles Chart1.MouseDown
        'Verificar donde se hizo click.
        Dim ResultadoTest As HitTestResult = Chart1.HitTest(e.X, e.Y)
        'Dibujó sobre el fondo?
        If ResultadoTest.Object Is Nothing Then
            'Objeto inválido es el gráfico
            Me.frmPropiedades.SelectedObject = Me.PropiedadesChart
            Exit Sub
        End If
        If ResultadoTest.Object.GetType Is GetType(DataVisualization.Charting.DataPoint) Then
            'Objeto inválido es un punto de una serie
            Box.MensajeExclamativo("No es posible modificar las propiedades de una serie de este formulario.")
            Exit Sub
        End If
        If ResultadoTest.ChartElementType = ChartElementType.AxisLabels Then
            ' ResultadoTest.Axis belongs to AreaPrincipal, the only area, so it matches one of the
            ' four keys.
            Me.frmPropiedades.SelectedObject = Me.DicEjes(ResultadoTest.Axis)
            Exit Sub
        End If
        If ResultadoTest.ChartArea IsNot Nothing Then
            'Objeto inválido es el gráfico
            Me.frmPropiedades.SelectedObject = Me.PropiedadesChart
            Exit Sub
        End If
    End Sub
End Class
End Namespace
