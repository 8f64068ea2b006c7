' Maps the application's panel types and palettes onto DevExpress chart types, and builds or
' adjusts chart series points. TipoGraficoDevExpress turns a panel type into a series type,
' SeriesTypes then gives the diagram type that series needs, and CreateDiagramBySeriesType creates
' that diagram. The marker, the palette list and the series-to-diagram map are each built on first
' access and kept in module fields for later calls. The remaining helpers fill a funnel series
' from a single data row and read, compare or merge values of existing series points. Option
' Compare Text makes every string = comparison here case-insensitive.
Option Compare Text
Imports System.ComponentModel
Imports Sydadex.Sql

Public Module ChartFactory
    ''' <summary>
    ''' Holds a display caption and image; no code in this module creates or reads it.
    ''' </summary>
    Public Class SeriesTypeDescriptor
        Public Property DisplayText As String
        Public Property DisplayImage As System.Windows.Media.ImageSource
    End Class
    ''' <summary>
    ''' Cached marker returned by DefaultBubbleMarker; it stays Nothing until the property is first
    ''' read.
    ''' </summary>
    Private _DefaultBubbleMarker As DevExpress.Xpf.Charts.Marker2DModel

    Public ReadOnly Property DefaultBubbleMarker As DevExpress.Xpf.Charts.Marker2DModel
        Get
            If _DefaultBubbleMarker Is Nothing Then
                ' Picks the predefined marker kind whose Type is RingMarker2DModel and creates it
                ' with its parameterless constructor; Single throws unless exactly one kind
                ' matches.
                _DefaultBubbleMarker = Activator.CreateInstance(DevExpress.Xpf.Charts.Marker2DModel.GetPredefinedKinds.Where(Function(m) m.Type Is GetType(DevExpress.Xpf.Charts.RingMarker2DModel)).Single.Type)
            End If
            Return _DefaultBubbleMarker
        End Get
    End Property

    Private _AvaliablePalettes As List(Of DevExpress.Xpf.Charts.PredefinedPalette)
    Public ReadOnly Property AvaliablePalettes As IEnumerable(Of DevExpress.Xpf.Charts.PredefinedPalette)
        Get
            ' Scans the DevExpress charts assembly by reflection for every class deriving from
            ' PredefinedPalette and creates one instance of each. The list is then reused, so
            ' later palette lookups do not repeat the scan.
            If _AvaliablePalettes Is Nothing Then _AvaliablePalettes = (From type In GetType(DevExpress.Xpf.Charts.PredefinedPalette).Assembly.GetTypes()
                                                                        Where type.IsClass AndAlso type.IsSubclassOf(GetType(DevExpress.Xpf.Charts.PredefinedPalette))
                                                                        Select CType(Activator.CreateInstance(type), DevExpress.Xpf.Charts.PredefinedPalette)).ToList
            Return _AvaliablePalettes
        End Get
    End Property
    Public Function PaletaColoresDevExpress(ByVal paleta As Models.ChartPalette) As DevExpress.Xpf.Charts.PredefinedPalette
        ' Matches the palette name against the model palette's description. String.Equals is
        ' ordinal and case-sensitive, so Option Compare Text does not apply, and Nothing is
        ' returned when no palette matches.
        Return AvaliablePalettes.FirstOrDefault(Function(p) p.PaletteName.Equals(paleta.DescriptionAttribute))
    End Function

    ''' <summary>
    ''' Lazily built map from series type to the diagram type that hosts it.
    ''' </summary>
    Private _SeriesTypes As Dictionary(Of Type, Type)
    Private ReadOnly XYDiagram2DType As Type = GetType(DevExpress.Xpf.Charts.XYDiagram2D)
    Private ReadOnly SimpleDiagram2DType As Type = GetType(DevExpress.Xpf.Charts.SimpleDiagram2D)
    ''' <summary>
    ''' Same type that TipoGraficoDevExpress falls back to for panel types it does not list.
    ''' </summary>
    Public ReadOnly DefaultSeriesType As Type = GetType(DevExpress.Xpf.Charts.BarSideBySideSeries2D)
    Public ReadOnly Property SeriesTypes As Dictionary(Of Type, Type)
        Get
            If _SeriesTypes Is Nothing Then _SeriesTypes = CreateSeriesTypes()
            Return _SeriesTypes
        End Get
    End Property
    ''' <summary>
    ''' Pie, nested donut and funnel series go on a SimpleDiagram2D, and every other registered
    ''' series goes on an XYDiagram2D. A series type must be added here before
    ''' CreateDiagramBySeriesType or DiagramTypeFromPanelType can use it, since looking up an
    ''' unknown key throws.
    ''' </summary>
    Private Function CreateSeriesTypes() As Dictionary(Of Type, Type)
        Dim dic As New Dictionary(Of Type, Type)
        dic.Add(GetType(DevExpress.Xpf.Charts.AreaSeries2D), XYDiagram2DType)
        dic.Add(GetType(DevExpress.Xpf.Charts.AreaStackedSeries2D), XYDiagram2DType)
        dic.Add(GetType(DevExpress.Xpf.Charts.AreaFullStackedSeries2D), XYDiagram2DType)
        dic.Add(GetType(DevExpress.Xpf.Charts.AreaStepSeries2D), XYDiagram2DType)
        dic.Add(GetType(DevExpress.Xpf.Charts.BarSideBySideSeries2D), XYDiagram2DType)
        dic.Add(GetType(DevExpress.Xpf.Charts.BarStackedSeries2D), XYDiagram2DType)
        dic.Add(GetType(DevExpress.Xpf.Charts.BarFullStackedSeries2D), XYDiagram2DType)
        dic.Add(GetType(DevExpress.Xpf.Charts.SplineAreaSeries2D), XYDiagram2DType)
        dic.Add(GetType(DevExpress.Xpf.Charts.SplineAreaStackedSeries2D), XYDiagram2DType)
        dic.Add(GetType(DevExpress.Xpf.Charts.SplineAreaFullStackedSeries2D), XYDiagram2DType)
        dic.Add(GetType(DevExpress.Xpf.Charts.SplineSeries2D), XYDiagram2DType)
        dic.Add(GetType(DevExpress.Xpf.Charts.LineSeries2D), XYDiagram2DType)
        dic.Add(GetType(DevExpress.Xpf.Charts.LineStepSeries2D), XYDiagram2DType)
        dic.Add(GetType(DevExpress.Xpf.Charts.PointSeries2D), XYDiagram2DType)
        dic.Add(GetType(DevExpress.Xpf.Charts.PieSeries2D), SimpleDiagram2DType)
        dic.Add(GetType(DevExpress.Xpf.Charts.NestedDonutSeries2D), SimpleDiagram2DType)
        dic.Add(GetType(DevExpress.Xpf.Charts.BubbleSeries2D), XYDiagram2DType)
        dic.Add(GetType(DevExpress.Xpf.Charts.FunnelSeries2D), SimpleDiagram2DType)
        dic.Add(GetType(DevExpress.Xpf.Charts.StockSeries2D), XYDiagram2DType)
        dic.Add(GetType(DevExpress.Xpf.Charts.CandleStickSeries2D), XYDiagram2DType)
        Return dic
    End Function
    Public Function TipoGraficoDevExpress(ByVal tipo As Models.PanelType) As Type
        ' Several panel types share one series type. For example, Tarta and TartaExplotada both
        ' give PieSeries2D, and Burbuja and Punto both give BubbleSeries2D. Every type returned by
        ' this function is a key of SeriesTypes.
        Select Case tipo
            Case Models.PanelType.Columnas, Models.PanelType.ColumnasImbricadas
                Return GetType(DevExpress.Xpf.Charts.BarSideBySideSeries2D)
            Case Models.PanelType.ColumnasApiladas, Models.PanelType.ColumnasImbricadasApiladas
                Return GetType(DevExpress.Xpf.Charts.BarStackedSeries2D)
            Case Models.PanelType.ColumnasApiladasAbsolutas, Models.PanelType.ColumnasImbricadasApiladasAbsolutas
                Return GetType(DevExpress.Xpf.Charts.BarFullStackedSeries2D)
            Case Models.PanelType.Areas
                Return GetType(DevExpress.Xpf.Charts.AreaSeries2D)
            Case Models.PanelType.AreasApiladas
                Return GetType(DevExpress.Xpf.Charts.AreaStackedSeries2D)
            Case Models.PanelType.AreasApiladasAbsolutas
                Return GetType(DevExpress.Xpf.Charts.AreaFullStackedSeries2D)
            Case Models.PanelType.SplineAreas
                Return GetType(DevExpress.Xpf.Charts.SplineAreaSeries2D)
            Case Models.PanelType.SplineAreasApiladas
                Return GetType(DevExpress.Xpf.Charts.SplineAreaStackedSeries2D)
            Case Models.PanelType.SplineAreasApiladasAbsolutas
                Return GetType(DevExpress.Xpf.Charts.SplineAreaFullStackedSeries2D)
            Case Models.PanelType.Escalera
                Return GetType(DevExpress.Xpf.Charts.AreaStepSeries2D)
            Case Models.PanelType.Lineas
                Return GetType(DevExpress.Xpf.Charts.LineSeries2D)
            Case Models.PanelType.Spline
                Return GetType(DevExpress.Xpf.Charts.SplineSeries2D)
            Case Models.PanelType.Puntual
                Return GetType(DevExpress.Xpf.Charts.PointSeries2D)
            Case Models.PanelType.LineasEscalonadas
                Return GetType(DevExpress.Xpf.Charts.LineStepSeries2D)
            Case Models.PanelType.Tarta, Models.PanelType.TartaExplotada
                Return GetType(DevExpress.Xpf.Charts.PieSeries2D)
            Case Models.PanelType.Donut
                Return GetType(DevExpress.Xpf.Charts.NestedDonutSeries2D)
            Case Models.PanelType.Burbuja, Models.PanelType.Punto
                Return GetType(DevExpress.Xpf.Charts.BubbleSeries2D)
            Case Models.PanelType.Embudo
                Return GetType(DevExpress.Xpf.Charts.FunnelSeries2D)
            Case Models.PanelType.Curvas
                Return GetType(DevExpress.Xpf.Charts.StockSeries2D)
            Case Models.PanelType.Velas
                Return GetType(DevExpress.Xpf.Charts.CandleStickSeries2D)

        End Select
        ' Panel types not listed above fall back to side-by-side bars.
        Return GetType(DevExpress.Xpf.Charts.BarSideBySideSeries2D)
    End Function
    Public Function DiagramTypeFromPanelType(panelType As Models.PanelType) As Type
        ' Example: Tarta gives PieSeries2D, which maps to SimpleDiagram2D, while Lineas gives
        ' LineSeries2D, which maps to XYDiagram2D.
        Return SeriesTypes(TipoGraficoDevExpress(panelType))
    End Function
    Public Function CreateDiagramByPanelType(panelType As Models.PanelType) As DevExpress.Xpf.Charts.Diagram
        Return CreateDiagramBySeriesType(TipoGraficoDevExpress(panelType))
    End Function
    Public Function CreateDiagramBySeriesType(seriesType As Type) As DevExpress.Xpf.Charts.Diagram
        ' Creates the diagram through its parameterless constructor; a series type missing from
        ' SeriesTypes throws KeyNotFoundException.
        Return Activator.CreateInstance(SeriesTypes(seriesType))
    End Function

    ''' <summary>
    ''' Turns every column of the table into one point, using the column name as the argument and
    ''' the first row's cell as the value. The table must therefore have a row, and each cell must
    ''' convert to Double. Points are added largest first, so columns A=5 and B=9 add B and then A.
    ''' </summary>
    Public Sub PopulateFunnelWithoutDimensions(serie As DevExpress.Xpf.Charts.Series, dt As DataTable)
        Dim points = New List(Of DevExpress.Xpf.Charts.SeriesPoint)
        For i = 0 To dt.Columns.Count - 1
            Dim seriePoint = New DevExpress.Xpf.Charts.SeriesPoint
            seriePoint.Argument = dt.Columns(i).ColumnName
            seriePoint.Value = CType(dt.Rows(0)(seriePoint.Argument), Double)
            points.Add(seriePoint)
        Next
        serie.Points.AddRange(points.OrderByDescending(Function(p) p.Value).ToList)
    End Sub
    Public Function CurrentArgument(p As DevExpress.Xpf.Charts.SeriesPoint) As Object
        ' Returns the typed argument whose invariant-culture text matches the point's
        ' ActualArgument. It tries the numeric form first, then the date form, and otherwise
        ' returns the raw Argument.
        If p.NumericalArgument.ToString(Globalization.CultureInfo.InvariantCulture).EsIgualA(p.ActualArgument) Then Return p.NumericalArgument
        If p.DateTimeArgument.ToString(Globalization.CultureInfo.InvariantCulture).EsIgualA(p.ActualArgument) Then Return p.DateTimeArgument
        Return p.Argument
    End Function
    Public Sub CombineValue(p As DevExpress.Xpf.Charts.SeriesPoint, value As Double)
        Dim pointIsNaN = Double.IsNaN(p.Value)
        Dim valueIsNaN = Double.IsNaN(value)
        ' When exactly one side is NaN, the non-NaN number is kept: NaN and 3 give 3, and 2 and
        ' NaN give 2. When neither is NaN the two add, so 2 and 3 give 5, and when both are NaN
        ' the point stays NaN.
        If Not pointIsNaN = valueIsNaN Then
            p.Value = If(valueIsNaN, p.Value, value)
        Else
            p.Value += value
        End If
    End Sub

    Public Function IsUsingArgument(p As DevExpress.Xpf.Charts.SeriesPoint, argument As Object) As Boolean
        ' The argument is formatted with the invariant culture, so a number such as 1.5 reads
        ' "1.5" on any locale; Option Compare Text makes the = comparison case-insensitive.
        Return String.Format(Globalization.CultureInfo.InvariantCulture, "{0}", argument) = p.ActualArgument
    End Function
End Module
