' Hosts a single-area chart that draws the rows of a query, with one series per visible indicator,
' or one per pivoted column when the main query is pivoted. Actualizar must run first. It stores
' the query, rebuilds the chart series and the map from each series to its property wrapper. The
' map for the four axes is built once in the constructor. Mouse clicks use hit testing to hand the
' matching wrapper to the property form and to toggle selected rows; those rows are copied into
' the query's selection before SeleccionCambiada is raised. Drags carrying a Dependencia are
' passed on as interface events, and the chart can be exported as a bitmap or copied to the
' clipboard.
Imports System.IO
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Consultas
Imports Sydadex.BI.Core
Imports Sydadex.UI.PropiedadesGraficos
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Xml.Serialization

Namespace EditorAplicaciones
Friend Class ucGrafico
    Inherits UserControl
    Implements IControlPanelBase

    ''' <summary>
    ''' Created with the instance so the constructor can configure it; it is only added to this
    ''' control and docked in ucGrafico_Load.
    ''' </summary>
    Private WithEvents Chart1 As New Chart
    ''' <summary>
    ''' The only chart area; every series and the four axes registered in DicEjes belong to it.
    ''' </summary>
    Dim AreaPrincipal As ChartArea

    ''' <summary>
    ''' Assigned from outside this class. MouseDown writes the clicked element's wrapper into its
    ''' SelectedObject, so it must be set before the user clicks the chart.
    ''' </summary>
    Friend frmPropiedades As FrmPropiedades
    Friend PropiedadesChart As PropiedadesChart

    ''' <summary>
    ''' Latest query passed to Actualizar; tooltips, ClausulaWhere and point selection all read from
    ''' it.
    ''' </summary>
    Private Query As TareaQuery

    Dim SerializerEje As XmlSerializer = New XmlSerializer(GetType(PropiedadesEje))

    ''' <summary>
    ''' Maps each chart series to its property wrapper so a hit-test result can be turned into a
    ''' property-grid object; it is cleared and refilled on each Actualizar.
    ''' </summary>
    Dim DicSeries As New Dictionary(Of System.Windows.Forms.DataVisualization.Charting.Series, PropiedadesSerie)
    ''' <summary>
    ''' Filled once in the constructor with the four axes of AreaPrincipal; unlike DicSeries it is
    ''' not rebuilt on refresh.
    ''' </summary>
    Dim DicEjes As New Dictionary(Of Axis, PropiedadesEje)

    ''' <summary>
    ''' Owning panel; supplies the query objects, the stored series models and the saved property
    ''' sets the wrappers bind to.
    ''' </summary>
    Public PanelBase As Panel
    Public Event SeleccionCambiada(ByVal sender As Object) Implements IControlPanelBase.SeleccionCambiada

    ''' <summary>
    ''' Row positions in the query's DefaultView that the user has selected; Actualizar removes
    ''' their axis marks but leaves this list as it is.
    ''' </summary>
    Dim PuntosSeleccionados As New List(Of Integer)


    Public Event Pintando(ByVal sender As Object) Implements IControlPanelBase.Pintando
    ''' <summary>
    ''' Forwards each chart paint as Pintando so the container can react while the chart draws.
    ''' </summary>
    Public Sub App_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Chart1.Paint
        RaiseEvent Pintando(Me)
    End Sub
    Public Event DragOverDependencia(ByVal sender As Object, ByVal e As DragEventArgs) Implements IControlPanelBase.DragOverDependencia
    ''' <summary>
    ''' Only drags carrying a Dependencia object are reported; other dragged data is ignored.
    ''' </summary>
    Private Sub App_DragOver(ByVal sender As Object, ByVal e As DragEventArgs) Handles Chart1.DragOver
        If e.Data.GetDataPresent(GetType(Dependencia)) Then RaiseEvent DragOverDependencia(Me, e)
    End Sub

    ''' <summary>
    ''' Raised from MouseDown in dependency mode, with the chart rather than this control as sender.
    ''' </summary>
    Public Event BeginDragDependencia(ByVal sender As Object, ByVal e As MouseEventArgs) Implements IControlPanelBase.BeginDragDependencia

    Public Event DropDependencia(ByVal sender As Object, ByVal e As DragEventArgs) Implements IControlPanelBase.DropDependencia
    Private Sub App_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles Chart1.DragDrop
        If e.Data.GetDataPresent(GetType(Dependencia)) Then RaiseEvent DropDependencia(Me, e)
    End Sub

    Public Event EstructuraCambiada(ByVal sender As Object) Implements IControlPanelBase.EstructuraCambiada

    ''' <summary>
    ''' Delegates to the query; before Actualizar has run the getter falls through and returns
    ''' Nothing.
    ''' </summary>
    Public ReadOnly Property ClausulaWhere(ByVal deps As IEnumerable(Of Dependencia)) As IEnumerable(Of FiltroEntrada)
        Get
            If Query IsNot Nothing Then Return Query.ClausulaWhereSeleccion(deps)
        End Get
    End Property

    ''' <summary>
    ''' Docking happens here, so the chart fills the control once it is loaded.
    ''' </summary>
    Private Sub ucGrafico_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Controls.Add(Chart1)
        Chart1.Dock = DockStyle.Fill

    End Sub

    ''' <summary>
    ''' pb must already hold property sets named EjeX, EjeX2, EjeY and EjeY2, since each axis
    ''' wrapper is bound to one of them below.
    ''' </summary>
    Public Sub New(ByVal pb As Panel)
        ' Makes the chart suppress its non-critical exceptions instead of throwing them.
        Chart1.SuppressExceptions = True

        AreaPrincipal = Chart1.ChartAreas.Add("AreaPrincipal")

        PanelBase = pb
        ' Needed for the DragOver and DragDrop handlers to fire on the chart.
        Chart1.AllowDrop = True

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' The chart-wide wrapper is created once and reused; Actualizar only resets it.
        PropiedadesChart = New PropiedadesChart(Chart1, AreaPrincipal, pb.Propiedades)

        DicEjes.Add(AreaPrincipal.AxisX, New PropiedadesEje(AreaPrincipal.AxisX, PanelBase.Propiedades.Item("EjeX")))
        DicEjes.Add(AreaPrincipal.AxisX2, New PropiedadesEje(AreaPrincipal.AxisX2, PanelBase.Propiedades.Item("EjeX2")))
        DicEjes.Add(AreaPrincipal.AxisY, New PropiedadesEje(AreaPrincipal.AxisY, PanelBase.Propiedades.Item("EjeY")))
        DicEjes.Add(AreaPrincipal.AxisY2, New PropiedadesEje(AreaPrincipal.AxisY2, PanelBase.Propiedades.Item("EjeY2")))

    End Sub

   
    ''' <summary>
    ''' Rebuilds all series from q on each call. The chart series are discarded each time, so
    ''' per-series styles persist in the panel's stored series models.
    ''' </summary>
    Public Sub Actualizar(ByVal q As TareaQuery) Implements IControlPanelBase.Actualizar
        Query = q

        ' Applies only on the first refresh after the panel became a chart. With 12 records every
        ' X label is shown (interval 1) and tilted -45 degrees, with 5 records every label is
        ' shown upright, and with 20 or more the axis keeps its automatic spacing. The flag is
        ' then cleared so later refreshes leave the axis alone.
        If PanelBase.RecienTrasformadoGrafico Then
            If Query.Registros < 20 Then
                AreaPrincipal.AxisX.Interval = 1
                If Query.Registros > 8 Then AreaPrincipal.AxisX.LabelStyle.Angle = -45
            End If
            PanelBase.RecienTrasformadoGrafico = False
        End If

        With AreaPrincipal
            ' Removes the selection marks drawn by SeleccionarPunto, since the rows behind them
            ' may have changed.
            AreaPrincipal.AxisX.CustomLabels.Clear()
            ' The first visible dimension supplies the X values. The first indicator is only
            ' checked for existence; the loop below walks all query objects from the start.
            Dim dx As ObjetoConsulta = PanelBase.ConsultaPrincipal.ObjetosConsulta.PrimeraDimensionVisible
            Dim indicador As ObjetoConsulta = PanelBase.ConsultaPrincipal.ObjetosConsulta.PrimerIndicador

            PropiedadesChart.Reset()
            DicSeries.Clear()

            ' Nothing is rebuilt unless there is an indicator, a visible dimension and a default
            ' view; otherwise the chart series from the previous call stay as they are.
            If indicador IsNot Nothing And dx IsNot Nothing And q.DataTable.DefaultView IsNot Nothing Then
                AreaPrincipal.AxisX.LabelStyle.Format = dx.Formato

                Chart1.Series.Clear()
                indicador = PanelBase.ConsultaPrincipal.ObjetosConsulta.FirstOrDefault
                Do While indicador IsNot Nothing
                    ' Walks siblings in query order, so series follow the order of the indicators;
                    ' dimensions and hidden indicators produce no series.
                    If indicador.EsIndicador And indicador.Visible Then
                        If Not PanelBase.ConsultaPrincipal.EsPivot Then
                            Dim Serie As System.Windows.Forms.DataVisualization.Charting.Series = Nothing

                            ' The series must be added before BuscarSerie, which takes
                            ' Chart1.Series.Count - 1 as the position of the stored model.
                            Serie = Chart1.Series.Add(indicador.Nombre)

                            Serie.LabelFormat = indicador.Formato
                            ' Custom attribute read by pie-type charts; other chart types ignore
                            ' it.
                            Serie.Item("PieDrawingStyle") = "SoftEdge"

                            Dim UnserieMio As Serie = BuscarSerie(Serie)
                            UnserieMio.Indicador = indicador

                            ' ChartType is read only after BuscarSerie and this wrapper have run,
                            ' so any type they apply to the series decides the binding below.
                            Dim Propiedades As New PropiedadesSerie(UnserieMio, Serie)

                            Dim ANTCharttype As SeriesChartType = Serie.ChartType
                            ' Bubble and range types need two Y values per point. With a following
                            ' sibling, both fields are bound as a comma-separated Y list and the
                            ' sibling is consumed, so the loop's last step moves past it. For
                            ' example, indicators A, B, C with A as Range give one series on A,B
                            ' and then one for C.
                            If indicador.SiguienteHermano IsNot Nothing AndAlso (ANTCharttype = SeriesChartType.Bubble Or ANTCharttype = SeriesChartType.Range Or ANTCharttype = SeriesChartType.SplineRange Or ANTCharttype = SeriesChartType.RangeColumn) Then
                                Dim ind2 As ObjetoConsulta = indicador.SiguienteHermano
                                Serie.Points.DataBindXY(q.DataTable.DefaultView, dx.CampoAlias, q.DataTable.DefaultView, indicador.CampoAlias & "," & ind2.CampoAlias)
                                indicador = ind2
                            Else
                                Serie.Points.DataBindXY(q.DataTable.DefaultView, dx.CampoAlias, q.DataTable.DefaultView, indicador.CampoAlias)
                            End If

                            DicSeries.Add(Serie, Propiedades)
                        Else
                            ' Pivot mode: one series per pivoted column, counted from 1 by
                            ' contador.
                            Dim contador As Integer = 0
                            Dim indPar As ObjetoConsulta = Nothing
                            For Each rv As DataRowView In q.ColumnasPivotadas
                                contador += 1
                                ' NombreColumnaPivotada takes a zero-based index while CampoAlias
                                ' below gets the one-based counter. For example, the second
                                ' pivoted column uses name index 1 and CampoAlias(2).
                                Dim valorpivot As String = q.NombreColumnaPivotada(contador - 1)
                                ' Appending the pivot value gives each pivoted column its own
                                ' series name under the same indicator.
                                Dim Serie As System.Windows.Forms.DataVisualization.Charting.Series = Chart1.Series.Add(indicador.Nombre & " " & valorpivot)

                                Serie.LabelFormat = indicador.Formato
                                Serie.Item("PieDrawingStyle") = "SoftEdge"

                                Dim UnserieMio As Serie = BuscarSerie(Serie)
                                ' Unlike the non-pivot branch, the stored model keeps a link to
                                ' this chart series after BuscarSerie cleared it.
                                UnserieMio.DundasSerie = Serie
                                UnserieMio.Indicador = indicador

                                Dim ANTCharttype As SeriesChartType = Serie.ChartType

                                Dim Propiedades As PropiedadesSerie

                                If indicador.SiguienteHermano IsNot Nothing AndAlso (ANTCharttype = SeriesChartType.Bubble Or ANTCharttype = SeriesChartType.Range Or ANTCharttype = SeriesChartType.SplineRange Or ANTCharttype = SeriesChartType.RangeColumn) Then
                                    Dim ind2 As ObjetoConsulta = indicador.SiguienteHermano
                                    Serie.Points.DataBindXY(q.DataTable.DefaultView, dx.CampoAlias, q.DataTable.DefaultView, indicador.CampoAlias & "," & ind2.CampoAlias)
                                    ' Recorded rather than applied at once, so every pivoted
                                    ' column is still bound against the current indicator; the
                                    ' skip happens after the loop.
                                    indPar = ind2

                                Else
                                    Dim cp As String = indicador.CampoAlias(contador)
                                    Serie.Points.DataBindXY(q.DataTable.DefaultView, dx.CampoAlias, q.DataTable.DefaultView, cp)
                                End If
                                Propiedades = New PropiedadesSerie(UnserieMio, Serie)
                                
                                DicSeries.Add(Serie, Propiedades)
                            Next
                            ' Skips the paired sibling consumed by a two-value chart type, as in
                            ' the non-pivot branch.
                            If indPar IsNot Nothing Then indicador = indPar
                        End If
                    End If
                    ' The loop ends once the last sibling has been handled.
                    indicador = indicador.SiguienteHermano
                Loop

            End If


        End With
    End Sub

    ''' <summary>
    ''' Returns the stored series model at position Chart1.Series.Count - 1, for the chart series
    ''' just added. A model is created when the panel has fewer models than chart series. A new
    ''' model copies the look of the first chart series, takes the first model's chart type unless
    ''' it is the first itself, and gets its own colour.
    ''' </summary>
    Private Function BuscarSerie(ByVal DundasSerie As System.Windows.Forms.DataVisualization.Charting.Series) As Sydadex.BI.Aplicaciones.Serie
        Dim UnserieMio As Serie
        If Chart1.Series.Count > PanelBase.Series.Count Then
            UnserieMio = PanelBase.Series.NuevaSerie

            ' A newly added series follows the type already chosen for the first model, so a new
            ' indicator joins, say, a bar chart as bars.
            If UnserieMio IsNot UnserieMio.Series.FirstOrDefault Then
                DundasSerie.ChartType = UnserieMio.Series.First.ChartType
            End If

            CopiarDeDundas(UnserieMio, Chart1.Series.First)

            Dim ps As Color() = GetColorPalette(ChartColorPalette.Excel, True)

            ' The colour cycles through the semi-transparent Excel palette by series position.
            ' With its 16 entries, the 5th series takes index 4 and the 17th wraps back to index
            ' 0.
            Dim c As Color = ps.GetValue((Chart1.Series.Count - 1) Mod ps.GetLongLength(0))

            UnserieMio.Color = c
            UnserieMio.Color2 = c
            UnserieMio.MarkerColor = c
        Else

            ' The existing model is reused unchanged, so styles saved on the panel survive each
            ' rebuild.
            UnserieMio = PanelBase.Series(Chart1.Series.Count - 1)
        End If

        ' The link to a chart series is cleared here; the pivot branch of Actualizar sets it again
        ' afterwards.
        UnserieMio.DundasSerie = Nothing
        Return UnserieMio
    End Function

    ''' <summary>
    ''' Copies the visual settings of a chart series into a stored series model. The series' own
    ''' Font becomes the label font and transparency is reset to 0.
    ''' </summary>
    Public Sub CopiarDeDundas(ByVal d As Serie, ByVal o As System.Windows.Forms.DataVisualization.Charting.Series)
        d.ColorTransparency = 0
        d.Color = o.Color
        d.Color2 = o.BackSecondaryColor
        d.BackGradientStyle = o.BackGradientStyle
        d.BackHatchStyle = o.BackHatchStyle
        d.BorderColor = o.BorderColor
        d.BorderStyle = o.BorderDashStyle
        d.BorderWidth = o.BorderWidth
        d.Palette = o.Palette
        d.ShadowOffset = o.ShadowOffset
        d.XAxisType = o.XAxisType

        d.YAxisType = o.YAxisType
        d.ChartType = o.ChartType
        d.XValueIndexed = o.IsXValueIndexed
        d.ShowLabelAsValue = o.IsValueShownAsLabel
        d.MarkerColor = o.MarkerColor
        d.MarkerBorderColor = o.MarkerBorderColor
        d.MarkerSize = o.MarkerSize

        d.MarkerStep = o.MarkerStep

        d.MarkerStyle = o.MarkerStyle

        d.LabelBackColor = o.LabelBackColor
        d.LabelFontColor = o.LabelForeColor
        d.LabelFont = o.Font

        ' DrawingStyle is only copied when the custom attribute is set; Enum.Parse throws for any
        ' name that is not a DrawingStyles member.
        If o.Item("DrawingStyle") IsNot Nothing Then d.DrawingStyle = CInt([Enum].Parse(GetType(DrawingStyles), o.Item("DrawingStyle")))

    End Sub

    ''' <summary>
    ''' Builds a tooltip for the data point under the cursor; if the hit test throws, a message box
    ''' is shown and nothing else happens.
    ''' </summary>
    Private Sub Chart1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Chart1.MouseMove
        Dim h As HitTestResult
        Try
            h = Chart1.HitTest(e.X, e.Y)
        Catch ex As Exception
            Sydadex.UI.Comun.Box.MensajeInfo("?")
            Exit Sub
        End Try

        If h.ChartElementType = ChartElementType.DataPoint Then
            Dim msg As String = ""
            If Query IsNot Nothing Then
                ' PointIndex is used directly as a row number in DataTable.Rows, so it relies on
                ' points following the table's row order.
                Dim rw As DataRow = Query.DataTable.Rows(h.PointIndex)
                ' Lists every query object, not only indicators, as one "name: value" line each.
                For Each indicador As ObjetoConsulta In Query.ObjetosConsulta
                    msg &= indicador.Nombre & ": " & rw.Item(indicador.CampoAlias) & vbNewLine
                Next
                ToolTip1.SetToolTip(Chart1, msg)
            End If

        End If
    End Sub


    ''' <summary>
    ''' In dependency mode a press only starts a drag, and nothing is selected.
    ''' </summary>
    Private Sub Chart1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Chart1.MouseDown
        If Me.PanelBase.Informe.VerDependencias Then
            RaiseEvent BeginDragDependencia(sender, e)
            Exit Sub
        End If

        Dim HR As HitTestResult = Chart1.HitTest(e.X, e.Y)

        ' A click on no element shows the chart-wide properties and leaves the point selection
        ' untouched.
        If HR.Object Is Nothing Then
            frmPropiedades.SelectedObject = PropiedadesChart
            Exit Sub
        End If
        ' Checked in order: a data point of a known series, then axis labels, then a legend item,
        ' and finally any other spot inside the chart area.
        If HR.Object.GetType Is GetType(DataPoint) AndAlso HR.Series IsNot Nothing AndAlso DicSeries.ContainsKey(HR.Series) Then
            Dim dp As DataPoint = HR.Object
            frmPropiedades.SelectedObject = DicSeries.Item(HR.Series)
        ElseIf HR.ChartElementType() = ChartElementType.AxisLabels AndAlso DicEjes.ContainsKey(HR.Axis) Then
            frmPropiedades.SelectedObject = DicEjes.Item(HR.Axis)
        ElseIf HR.ChartElementType = ChartElementType.LegendItem Then
            ' Legend items are matched to series by name, which is the name given when the series
            ' was added in Actualizar.
            Dim li As LegendItem = HR.Object
            For Each serieleyenda As System.Windows.Forms.DataVisualization.Charting.Series In Chart1.Series
                If serieleyenda.Name = li.Name Then
                    If DicSeries.ContainsKey(serieleyenda) Then
                        frmPropiedades.SelectedObject = DicSeries.Item(serieleyenda)
                    End If
                End If
            Next

        ElseIf HR.ChartArea IsNot Nothing Then
            frmPropiedades.SelectedObject = PropiedadesChart
        End If

        ' Runs for each hit that has an object. PointIndex is -1 for elements that are not points,
        ' and SeleccionarPunto's range check ignores that.
        Me.SeleccionarPunto(HR.PointIndex)

    End Sub

    ''' <summary>
    ''' Toggles row numFila in the selection, redraws the marks on the X axis and copies the
    ''' selection into the query. Requires Query to have been set by Actualizar.
    ''' </summary>
    Private Sub SeleccionarPunto(ByVal numFila As Integer)
        If numFila >= 0 AndAlso numFila <= Query.DataTable.DefaultView.Count - 1 Then
            ' Only a press with exactly Ctrl held keeps the earlier selection; any other modifier
            ' state, Ctrl+Shift included, starts a new one.
            If Keys.Control <> Control.ModifierKeys() Then
                PuntosSeleccionados.Clear()
            End If

            ' Clicking a selected point again removes it, so Ctrl+click toggles single rows within
            ' a multiple selection.
            If PuntosSeleccionados.Contains(numFila) Then
                PuntosSeleccionados.Remove(numFila)
            Else
                PuntosSeleccionados.Add(numFila)
            End If

            Me.AreaPrincipal.AxisX.CustomLabels.Clear()
            For Each n As Integer In PuntosSeleccionados

                ' The span n+0.5 to n+1.5 is centred on position n+1, where row n sits when points
                ' are numbered from 1. For example, row 0 is marked from 0.5 to 1.5. The blank
                ' text on label row 2 leaves only the side marks visible.
                Me.AreaPrincipal.AxisX.CustomLabels.Add(CDbl(n) + 0.5, CDbl(n) + 1.5, " ", 2, LabelMarkStyle.LineSideMark, GridTickTypes.None)

            Next
            ' The query's selection is rebuilt from scratch from the DefaultView rows, so after
            ' each click it matches PuntosSeleccionados.
            Query.BorrarSeleccion()
            For Each n As Integer In PuntosSeleccionados
                Query.AgregarSeleccion(Query.DataTable.DefaultView.Item(n))
            Next
            ' Raised only when numFila was inside the view's range.
            RaiseEvent SeleccionCambiada(Me)
        End If
    End Sub


    ''' <summary>
    ''' Renders the chart as a BMP into a memory stream and builds a Bitmap from that stream; the
    ''' stream is not closed here.
    ''' </summary>
    Public Function Bitmap() As System.Drawing.Bitmap
        Dim s As New MemoryStream
        Chart1.SaveImage(s, System.Drawing.Imaging.ImageFormat.Bmp)
        Return New System.Drawing.Bitmap(s)
    End Function

    Public Sub Copiar() Implements IControlPanelBase.Copiar
        ' Places the rendered chart on the clipboard as a bitmap image.
        Clipboard.SetDataObject(Bitmap)
    End Sub

    
    ''' <summary>
    ''' Returns the inner chart, not this user control.
    ''' </summary>
    Public ReadOnly Property ControlVinculable As System.Windows.Forms.Control Implements IControlPanelBase.ControlVinculable
        Get
            Return Chart1
        End Get
    End Property

    Private Sub Chart1_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles Chart1.DragDrop
        If e.Data.GetDataPresent(GetType(Dependencia)) Then RaiseEvent DropDependencia(Me, e)
    End Sub

    Private Sub ucGrafico_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Chart1.DragOver
        If e.Data.GetDataPresent(GetType(Dependencia)) Then RaiseEvent DragOverDependencia(Me, e)
    End Sub


    ''' <summary>
    ''' Builds a colour list for a chart palette. Alpha is 200 when isSemiTranparent is set and 255
    ''' otherwise, and palettes not listed fall to the Case Else list. This class only requests the
    ''' Excel palette.
    ''' </summary>
    Public Function GetColorPalette(ByVal palette As ChartColorPalette, ByVal isSemiTranparent As Boolean) As Color()
        Dim colorPalette As Color() = Nothing
        Dim alpha As Integer

        If isSemiTranparent Then
            alpha = 200
        Else
            alpha = 255
        End If

        Select Case palette

            Case ChartColorPalette.Berry
                colorPalette = New Color(11) {}
                colorPalette(0) = Color.FromArgb(alpha, 138, 43, 226)
                colorPalette(1) = Color.FromArgb(alpha, 186, 85, 211)
                colorPalette(2) = Color.FromArgb(alpha, 65, 105, 225)
                colorPalette(3) = Color.FromArgb(alpha, 199, 21, 133)
                colorPalette(4) = Color.FromArgb(alpha, 0, 0, 255)
                colorPalette(5) = Color.FromArgb(alpha, 138, 43, 226)
                colorPalette(6) = Color.FromArgb(alpha, 218, 112, 214)
                colorPalette(7) = Color.FromArgb(alpha, 123, 104, 238)
                colorPalette(8) = Color.FromArgb(alpha, 192, 0, 192)
                colorPalette(9) = Color.FromArgb(alpha, 0, 0, 205)
                colorPalette(10) = Color.FromArgb(alpha, 128, 0, 128)
                Exit Select
            Case ChartColorPalette.Chocolate
                colorPalette = New Color(10) {}
                colorPalette(0) = Color.FromArgb(alpha, 160, 82, 45)
                colorPalette(1) = Color.FromArgb(alpha, 210, 105, 30)
                colorPalette(2) = Color.FromArgb(alpha, 139, 0, 0)
                colorPalette(3) = Color.FromArgb(alpha, 205, 133, 63)
                colorPalette(4) = Color.FromArgb(alpha, 165, 42, 42)
                colorPalette(5) = Color.FromArgb(alpha, 244, 164, 96)
                colorPalette(6) = Color.FromArgb(alpha, 139, 69, 19)
                colorPalette(7) = Color.FromArgb(alpha, 192, 64, 0)
                colorPalette(8) = Color.FromArgb(alpha, 178, 34, 34)
                colorPalette(9) = Color.FromArgb(alpha, 182, 92, 58)
                Exit Select
            Case ChartColorPalette.EarthTones
                colorPalette = New Color(16) {}
                colorPalette(0) = Color.FromArgb(alpha, 255, 128, 0)
                colorPalette(1) = Color.FromArgb(alpha, 184, 134, 11)
                colorPalette(2) = Color.FromArgb(alpha, 192, 64, 0)
                colorPalette(3) = Color.FromArgb(alpha, 107, 142, 35)
                colorPalette(4) = Color.FromArgb(alpha, 205, 133, 63)
                colorPalette(5) = Color.FromArgb(alpha, 192, 192, 0)
                colorPalette(6) = Color.FromArgb(alpha, 34, 139, 34)
                colorPalette(7) = Color.FromArgb(alpha, 210, 105, 30)
                colorPalette(8) = Color.FromArgb(alpha, 128, 128, 0)
                colorPalette(9) = Color.FromArgb(alpha, 32, 178, 170)
                colorPalette(10) = Color.FromArgb(alpha, 244, 164, 96)
                colorPalette(11) = Color.FromArgb(alpha, 0, 192, 0)
                colorPalette(12) = Color.FromArgb(alpha, 143, 188, 139)
                colorPalette(13) = Color.FromArgb(alpha, 178, 34, 34)
                colorPalette(14) = Color.FromArgb(alpha, 139, 69, 19)
                colorPalette(15) = Color.FromArgb(alpha, 192, 0, 0)
                Exit Select
            Case ChartColorPalette.Excel
                colorPalette = New Color(15) {}
                colorPalette(0) = Color.FromArgb(alpha, 153, 153, 255)
                colorPalette(1) = Color.FromArgb(alpha, 153, 51, 102)
                colorPalette(2) = Color.FromArgb(alpha, 255, 255, 204)
                colorPalette(3) = Color.FromArgb(alpha, 204, 255, 255)
                colorPalette(4) = Color.FromArgb(alpha, 102, 0, 102)
                colorPalette(5) = Color.FromArgb(alpha, 255, 128, 128)
                colorPalette(6) = Color.FromArgb(alpha, 0, 102, 204)
                colorPalette(7) = Color.FromArgb(alpha, 204, 204, 255)
                colorPalette(8) = Color.FromArgb(alpha, 0, 0, 128)
                colorPalette(9) = Color.FromArgb(alpha, 255, 0, 255)
                colorPalette(10) = Color.FromArgb(alpha, 255, 255, 0)
                colorPalette(11) = Color.FromArgb(alpha, 0, 255, 255)
                colorPalette(12) = Color.FromArgb(alpha, 128, 0, 128)
                colorPalette(13) = Color.FromArgb(alpha, 128, 0, 0)
                colorPalette(14) = Color.FromArgb(alpha, 0, 128, 128)
                colorPalette(15) = Color.FromArgb(alpha, 0, 0, 255)
                Exit Select
            Case ChartColorPalette.Fire
                colorPalette = New Color(10) {}
                colorPalette(0) = Color.FromArgb(alpha, 255, 215, 0)
                colorPalette(1) = Color.FromArgb(alpha, 255, 0, 0)
                colorPalette(2) = Color.FromArgb(alpha, 255, 20, 147)
                colorPalette(3) = Color.FromArgb(alpha, 220, 20, 60)
                colorPalette(4) = Color.FromArgb(alpha, 255, 140, 0)
                colorPalette(5) = Color.FromArgb(alpha, 255, 0, 255)
                colorPalette(6) = Color.FromArgb(alpha, 255, 255, 0)
                colorPalette(7) = Color.FromArgb(alpha, 255, 69, 0)
                colorPalette(8) = Color.FromArgb(alpha, 199, 21, 133)
                colorPalette(9) = Color.FromArgb(alpha, 221, 226, 33)
                Exit Select
            Case ChartColorPalette.Grayscale
                colorPalette = New Color(16) {}
                colorPalette(1) = Color.FromArgb(alpha, 189, 189, 189)
                colorPalette(2) = Color.FromArgb(alpha, 178, 178, 178)
                colorPalette(3) = Color.FromArgb(alpha, 167, 167, 167)
                colorPalette(4) = Color.FromArgb(alpha, 156, 156, 156)
                colorPalette(5) = Color.FromArgb(alpha, 145, 145, 145)
                colorPalette(6) = Color.FromArgb(alpha, 134, 134, 134)
                colorPalette(7) = Color.FromArgb(alpha, 123, 123, 123)
                colorPalette(8) = Color.FromArgb(alpha, 112, 112, 112)
                colorPalette(9) = Color.FromArgb(alpha, 101, 101, 101)
                colorPalette(10) = Color.FromArgb(alpha, 90, 90, 90)
                colorPalette(11) = Color.FromArgb(alpha, 79, 79, 79)
                colorPalette(12) = Color.FromArgb(alpha, 68, 68, 68)
                colorPalette(13) = Color.FromArgb(alpha, 57, 57, 57)
                colorPalette(14) = Color.FromArgb(alpha, 46, 46, 46)
                colorPalette(15) = Color.FromArgb(alpha, 35, 35, 35)
                Exit Select
            Case ChartColorPalette.Light
                colorPalette = New Color(10) {}
                colorPalette(0) = Color.FromArgb(alpha, 230, 230, 250)
                colorPalette(1) = Color.FromArgb(alpha, 255, 240, 245)
                colorPalette(2) = Color.FromArgb(alpha, 255, 218, 185)
                colorPalette(3) = Color.FromArgb(alpha, 255, 250, 205)
                colorPalette(4) = Color.FromArgb(alpha, 255, 228, 225)
                colorPalette(5) = Color.FromArgb(alpha, 240, 255, 240)
                colorPalette(6) = Color.FromArgb(alpha, 240, 248, 255)
                colorPalette(7) = Color.FromArgb(alpha, 245, 245, 245)
                colorPalette(8) = Color.FromArgb(alpha, 250, 235, 215)
                colorPalette(9) = Color.FromArgb(alpha, 224, 255, 255)
                Exit Select
            Case ChartColorPalette.Pastel
                colorPalette = New Color(16) {}
                colorPalette(0) = Color.FromArgb(alpha, 135, 206, 235)
                colorPalette(1) = Color.FromArgb(alpha, 50, 205, 50)
                colorPalette(2) = Color.FromArgb(alpha, 186, 85, 211)
                colorPalette(3) = Color.FromArgb(alpha, 240, 128, 128)
                colorPalette(4) = Color.FromArgb(alpha, 70, 130, 180)
                colorPalette(5) = Color.FromArgb(alpha, 154, 205, 50)
                colorPalette(6) = Color.FromArgb(alpha, 64, 224, 208)
                colorPalette(7) = Color.FromArgb(alpha, 255, 105, 180)
                colorPalette(8) = Color.FromArgb(alpha, 240, 230, 140)
                colorPalette(9) = Color.FromArgb(alpha, 210, 180, 140)
                colorPalette(10) = Color.FromArgb(alpha, 143, 188, 139)
                colorPalette(11) = Color.FromArgb(alpha, 100, 149, 237)
                colorPalette(12) = Color.FromArgb(alpha, 221, 160, 221)
                colorPalette(13) = Color.FromArgb(alpha, 95, 158, 160)
                colorPalette(14) = Color.FromArgb(alpha, 255, 218, 185)
                colorPalette(15) = Color.FromArgb(alpha, 255, 160, 122)
                Exit Select
            Case ChartColorPalette.SeaGreen
                colorPalette = New Color(10) {}
                colorPalette(0) = Color.FromArgb(alpha, 46, 139, 87)
                colorPalette(1) = Color.FromArgb(alpha, 102, 205, 170)
                colorPalette(2) = Color.FromArgb(alpha, 70, 130, 180)
                colorPalette(3) = Color.FromArgb(alpha, 0, 139, 139)
                colorPalette(4) = Color.FromArgb(alpha, 95, 158, 160)
                colorPalette(5) = Color.FromArgb(alpha, 60, 179, 113)
                colorPalette(6) = Color.FromArgb(alpha, 72, 209, 204)
                colorPalette(7) = Color.FromArgb(alpha, 176, 196, 222)
                colorPalette(8) = Color.FromArgb(alpha, 143, 188, 139)
                colorPalette(9) = Color.FromArgb(alpha, 135, 206, 235)
                Exit Select
            Case Else
                colorPalette = New Color(15) {}
                colorPalette(0) = Color.FromArgb(alpha, 65, 140, 240)
                colorPalette(1) = Color.FromArgb(alpha, 252, 180, 65)
                colorPalette(3) = Color.FromArgb(alpha, 5, 100, 146)
                colorPalette(4) = Color.FromArgb(alpha, 191, 191, 191)
                colorPalette(5) = Color.FromArgb(alpha, 26, 59, 105)
                colorPalette(6) = Color.FromArgb(alpha, 255, 227, 130)
                colorPalette(7) = Color.FromArgb(alpha, 18, 156, 221)
                colorPalette(8) = Color.FromArgb(alpha, 202, 107, 75)
                colorPalette(9) = Color.FromArgb(alpha, 0, 92, 219)
                colorPalette(10) = Color.FromArgb(alpha, 243, 210, 136)
                colorPalette(11) = Color.FromArgb(alpha, 80, 99, 129)
                colorPalette(12) = Color.FromArgb(alpha, 241, 185, 168)
                colorPalette(13) = Color.FromArgb(alpha, 224, 131, 10)
                colorPalette(14) = Color.FromArgb(alpha, 120, 147, 190)
                Exit Select
        End Select

        Return colorPalette

    End Function

    Public Event ErrorInesperado(ByVal sender As Object, ByVal e As Exception) Implements IControlPanelBase.ErrorInesperado

End Class
End Namespace
