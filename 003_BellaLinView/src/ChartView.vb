Imports System.Windows
Imports System.Windows.Controls
Imports BellaLin.Models
Imports ValmeZo
Imports DorsaVel.Reports
Imports DevExpress.Xpf.Charts

''' <summary>
''' The chart of a panel: a series for each indicator, over the values of the first dimension,
''' drawn as the panel's type says (or as a column's own series type), with the panel's palette
''' and options. Clicking points selects their rows.
''' </summary>
Public Class ChartView
    Inherits UserControl
    Implements IPanelContentView, IControlConSeleccion

    ''' <summary>
    ''' The chart control is the view's whole content. Actualizar swaps its diagram, palette and
    ''' legend but never the control itself, so the mouse handler attached in the constructor keeps
    ''' working across rebuilds.
    ''' </summary>
    Private ReadOnly Chart As New ChartControl

    Public Sub New()
        Content = Chart
        AddHandler Chart.MouseLeftButtonUp, AddressOf OnChartMouseUp
    End Sub

    ''' <summary>
    ''' Always True here, while the grid view's default is False.
    ''' </summary>
    Public ReadOnly Property UpdateOnActivateView As Boolean Implements IPanelContentView.UpdateOnActivateView
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Every property below shares OnChartChanged, so changing any one of them rebuilds the whole
    ''' chart. PanelType defaults to Columnas and ShowLegend to True; the others start at their
    ''' type's default, so labels and markers are off and the table is Nothing.
    ''' </summary>
    Public Shared ReadOnly ItemsSourceProperty As DependencyProperty = DependencyProperty.Register("ItemsSource", GetType(DataTable), GetType(ChartView), New FrameworkPropertyMetadata(AddressOf OnChartChanged))
    Public Shared ReadOnly ColumnsSourceProperty As DependencyProperty = DependencyProperty.Register("ColumnsSource", GetType(SydadexQueryColumnCollection), GetType(ChartView), New FrameworkPropertyMetadata(AddressOf OnChartChanged))
    Public Shared ReadOnly PanelTypeProperty As DependencyProperty = DependencyProperty.Register("PanelType", GetType(PanelType), GetType(ChartView), New FrameworkPropertyMetadata(PanelType.Columnas, AddressOf OnChartChanged))
    Public Shared ReadOnly PaletteProperty As DependencyProperty = DependencyProperty.Register("Palette", GetType(PredefinedPalette), GetType(ChartView), New FrameworkPropertyMetadata(AddressOf OnChartChanged))
    Public Shared ReadOnly ShowLegendProperty As DependencyProperty = DependencyProperty.Register("ShowLegend", GetType(Boolean), GetType(ChartView), New FrameworkPropertyMetadata(True, AddressOf OnChartChanged))
    Public Shared ReadOnly ShowLabelsProperty As DependencyProperty = DependencyProperty.Register("ShowLabels", GetType(Boolean), GetType(ChartView), New FrameworkPropertyMetadata(AddressOf OnChartChanged))
    Public Shared ReadOnly ShowMarkersProperty As DependencyProperty = DependencyProperty.Register("ShowMarkers", GetType(Boolean), GetType(ChartView), New FrameworkPropertyMetadata(AddressOf OnChartChanged))
    Public Shared ReadOnly ArgumentsSwappedProperty As DependencyProperty = DependencyProperty.Register("ArgumentsSwapped", GetType(Boolean), GetType(ChartView), New FrameworkPropertyMetadata(AddressOf OnChartChanged))

    Public Property ItemsSource As DataTable
        Get
            Return CType(GetValue(ItemsSourceProperty), DataTable)
        End Get
        Set(value As DataTable)
            SetValue(ItemsSourceProperty, value)
        End Set
    End Property

    Public Property ColumnsSource As SydadexQueryColumnCollection
        Get
            Return CType(GetValue(ColumnsSourceProperty), SydadexQueryColumnCollection)
        End Get
        Set(value As SydadexQueryColumnCollection)
            SetValue(ColumnsSourceProperty, value)
        End Set
    End Property

    Public Property PanelType As PanelType
        Get
            Return CType(GetValue(PanelTypeProperty), PanelType)
        End Get
        Set(value As PanelType)
            SetValue(PanelTypeProperty, value)
        End Set
    End Property

    Public Property Palette As PredefinedPalette
        Get
            Return CType(GetValue(PaletteProperty), PredefinedPalette)
        End Get
        Set(value As PredefinedPalette)
            SetValue(PaletteProperty, value)
        End Set
    End Property

    Public Property ShowLegend As Boolean
        Get
            Return CBool(GetValue(ShowLegendProperty))
        End Get
        Set(value As Boolean)
            SetValue(ShowLegendProperty, value)
        End Set
    End Property

    Public Property ShowLabels As Boolean
        Get
            Return CBool(GetValue(ShowLabelsProperty))
        End Get
        Set(value As Boolean)
            SetValue(ShowLabelsProperty, value)
        End Set
    End Property

    Public Property ShowMarkers As Boolean
        Get
            Return CBool(GetValue(ShowMarkersProperty))
        End Get
        Set(value As Boolean)
            SetValue(ShowMarkersProperty, value)
        End Set
    End Property

    Public Property ArgumentsSwapped As Boolean
        Get
            Return CBool(GetValue(ArgumentsSwappedProperty))
        End Get
        Set(value As Boolean)
            SetValue(ArgumentsSwappedProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' Changes made before the view is loaded build nothing. The chart then waits for a later call
    ''' to Actualizar.
    ''' </summary>
    Private Shared Sub OnChartChanged(view As ChartView, e As DependencyPropertyChangedEventArgs)
        If view.IsLoaded Then view.Actualizar()
    End Sub

    ''' <summary>
    ''' Builds the chart again from the table: the arguments are the first dimension's values (the
    ''' indicators' names when there is none), a series each indicator, or each value of the
    ''' second dimension when there are two.
    ''' </summary>
    Public Sub Actualizar() Implements IPanelContentView.Actualizar
        Dim table = ItemsSource
        Dim columns = ColumnsSource
        ' Without both the table and the column set there is nothing to plot. Removing the diagram
        ' leaves the chart empty instead of showing the previous data.
        If table Is Nothing OrElse columns Is Nothing Then
            Chart.Diagram = Nothing
            Exit Sub
        End If
        ' A fresh diagram is made on every build, so no series from an earlier build survives.
        Dim diagram = ChartFactory.CreateDiagramByPanelType(PanelType)
        Dim dimensions = columns.DimensionesUtiles.ToList
        Dim indicators = columns.IndicadoresUtiles.Cast(Of SydadexQueryColumn).ToList
        ' Swapping only matters with two or more dimensions. With dimensions Region and Product,
        ' swapping makes Product's values the arguments and splits the series by Region.
        If ArgumentsSwapped AndAlso dimensions.Count > 1 Then dimensions.Reverse()
        ' argument is Nothing when there is no dimension, and seriesDimension is Nothing with
        ' fewer than two. Dimensions after the second are not plotted.
        Dim argument = dimensions.FirstOrDefault
        Dim seriesDimension = dimensions.Skip(1).FirstOrDefault
        For Each indicator In indicators
            ' An indicator's own series type is used only when it is a chart type other than Tabla
            ' and the diagram is a 2D XY one. Otherwise, for example on a pie diagram, the series
            ' takes the panel's type.
            Dim seriesType = If(indicator.ChartSerieType <> PanelType.Tabla AndAlso indicator.ChartSerieType.EsGrafico AndAlso TypeOf diagram Is XYDiagram2D,
                                ChartFactory.TipoGraficoDevExpress(indicator.ChartSerieType), ChartFactory.TipoGraficoDevExpress(PanelType))
            Dim rows = table.Rows.Cast(Of DataRow)().ToList
            ' With no series dimension, all rows form one group keyed by the indicator's alias,
            ' which gives one series per indicator. With a second dimension there is one series
            ' per distinct value: indicators Sales and Cost over Region values North and South
            ' give four series, named like "North - Sales".
            Dim groups As IEnumerable(Of IGrouping(Of Object, DataRow)) = If(seriesDimension Is Nothing,
                rows.GroupBy(Function(r) CObj(indicator.Alias)), rows.GroupBy(Function(r) r(seriesDimension.AliasInterno)))
            For Each group In groups
                ' seriesType is a Series subclass created through Activator, so it needs a public
                ' parameterless constructor.
                Dim serie = CType(Activator.CreateInstance(seriesType), Series)
                serie.DisplayName = If(seriesDimension Is Nothing, indicator.Alias, $"{group.Key} - {indicator.Alias}")
                serie.LabelsVisibility = ShowLabels
                serie.ShowInLegend = ShowLegend
                For Each row In group
                    ' The source row travels in Tag. FilasSeleccionadas reads it back from clicked
                    ' points, and SetSeleccion matches points through it.
                    Dim point As New SeriesPoint With {.Tag = row}
                    ' Without any dimension, each point's argument is the indicator's alias. A
                    ' DBNull dimension cell formats as empty text.
                    point.Argument = If(argument Is Nothing, indicator.Alias, String.Format("{0}", row(argument.AliasInterno)))
                    ' A DBNull value becomes NaN, which leaves a gap rather than a zero. Any other
                    ' value must convert to Double, or Convert throws and the build stops.
                    point.Value = If(IsDBNull(row(indicator.AliasInterno)), Double.NaN, Convert.ToDouble(row(indicator.AliasInterno)))
                    serie.Points.Add(point)
                Next
                diagram.Series.Add(serie)
            Next
        Next
        Chart.Palette = Palette
        ' Hiding the legend removes the legend object entirely, on top of each series'
        ' ShowInLegend flag.
        Chart.Legend = If(ShowLegend, New Legend, Nothing)
        Chart.Diagram = diagram
    End Sub

#Region "Selection"

    ''' <summary>
    ''' Points are kept rather than rows. One row gives a point in each indicator's series, and a
    ''' click selects only the point that was hit.
    ''' </summary>
    Private ReadOnly SelectedPoints As New List(Of SeriesPoint)

    Private Sub OnChartMouseUp(sender As Object, e As Input.MouseButtonEventArgs)
        Dim hit = Chart.CalcHitInfo(e.GetPosition(Chart))
        ' Without Ctrl, a click replaces the selection, so clicking empty chart space clears it.
        ' With Ctrl held, points accumulate.
        If Not Input.Keyboard.Modifiers.HasFlag(Input.ModifierKeys.Control) Then SelectedPoints.Clear()
        If hit?.SeriesPoint IsNot Nothing Then SelectedPoints.Add(hit.SeriesPoint)
    End Sub

    Public ReadOnly Property FilasSeleccionadas As IEnumerable(Of DataRow) Implements IControlConSeleccion.FilasSeleccionadas
        Get
            ' The result is a snapshot list. Points whose Tag is not a DataRow are dropped.
            Return SelectedPoints.Select(Function(p) TryCast(p.Tag, DataRow)).Where(Function(r) r IsNot Nothing).ToList
        End Get
    End Property

    Public Sub ClearSelection() Implements IControlConSeleccion.ClearSelection
        SelectedPoints.Clear()
    End Sub

    Public Sub SetSeleccion(rowViews As IEnumerable(Of DataRowView)) Implements IControlConSeleccion.SetSeleccion
        ' The rows are listed before clearing. If no diagram exists yet, the selection simply ends
        ' empty.
        Dim rows = rowViews.Select(Function(r) r.Row).ToList
        SelectedPoints.Clear()
        If Chart.Diagram Is Nothing Then Exit Sub
        ' Rows match by reference, so a row selects every point built from it across all series.
        ' Rows from another table match nothing.
        SelectedPoints.AddRange(Chart.Diagram.Series.SelectMany(Function(s) s.Points).Where(Function(p) rows.Contains(TryCast(p.Tag, DataRow))))
    End Sub

#End Region

End Class
