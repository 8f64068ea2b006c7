' Shows a data table on a map in one of two modes: shapefile regions colored by an indicator
' total, or pie markers placed at coordinates with one segment per indicator value. Actualizar is
' the single rebuild path; it clears the layers, computes the data range for the shape colorizer,
' adds the base layer and then the data layer last, because selection, legend and sizing code all
' read the data layer through Map.Layers.LastOrDefault(). Dependency-property callbacks either
' call Actualizar or make a narrower update (palette, color ranges, marker sizes, legend). If the
' shapefile layer is not loaded yet, the rebuild stops, hooks the layer's Loaded event once, and
' runs again when it fires. Selections made on the map become FilasSeleccionadas and raise
' SelectionChanged, except while SetSeleccion is pushing SelectedRows into the map. Option Compare
' Text makes string equality in this file ignore case, including the match between shape attribute
' values and coordinate names.
Option Compare Text

Imports System.Collections
Imports System.Math
Imports System.Windows
Imports DevExpress.Utils
Imports BellaLin.Models
Imports ValmeZo
Imports Sydadex.Sql
Imports DorsaVel
Imports DorsaVel.Reports
Imports DevExpress.Xpf.Map
Imports DevExpress.Xpf.Printing

Partial Public Class MapView
    Implements IControlConSeleccion, IPrintable, IPanelContentView

    'El tamaño del marcador en el mapa es proporcional al total del
    'indicador elevado al cuadrado, por el siguiente factor
    'tamaño_marcador = total_indicador^2 * ITEM_SIZE_FACTOR
    'Para los marcadores queremos valores que entre 0 y MaxItemSize
    'Por tanto, la anterior expresion queda así
    'total_indicador^2 * (60 / total_indicador_maximo^2) 

    'El tamaño máximo real es de 60px (es el valor que se ajusta bien
    'a las circunferencias)
    Public Const MaxItemSize As Double = 60.0

    'El tamaño mínimo real es de 10px
    Public Const MinItemSize As Double = 10.0

    ''' <summary>
    ''' There is no change callback, so a new table is only drawn on the next Actualizar call, which
    ''' comes from PanelType changes, the shapefile Loaded handler or the panel host.
    ''' </summary>
    Public Shared ReadOnly ItemsSourceProperty As DependencyProperty =
        DependencyProperty.Register("ItemsSource", GetType(DataTable), GetType(MapView))

    ''' <summary>
    ''' Changing the panel type rebuilds the whole map, because the base layer, the data layer and
    ''' the selection mapping all depend on it.
    ''' </summary>
    Public Shared ReadOnly PanelTypeProperty As DependencyProperty =
        DependencyProperty.Register("PanelType", GetType(PanelType),
        GetType(MapView), New FrameworkPropertyMetadata(AddressOf PanelTypeChanged))

    ''' <summary>
    ''' The upper bound handed to the shape colorizer's ranges; Nothing is passed on as is, together
    ''' with ShapeMinValue and ShapeNumSteps.
    ''' </summary>
    Public Shared ReadOnly ShapeMaxValueProperty As DependencyProperty =
        DependencyProperty.Register("ShapeMaxValue", GetType(Double?),
        GetType(MapView), New FrameworkPropertyMetadata(Nothing,
        AddressOf ShapesRangesChanged))

    Public Shared ReadOnly ShapeMinValueProperty As DependencyProperty =
        DependencyProperty.Register("ShapeMinValue", GetType(Double?),
        GetType(MapView), New FrameworkPropertyMetadata(Nothing,
        AddressOf ShapesRangesChanged))

    ''' <summary>
    ''' The number of range steps for the shape colorizer, 8 by default; like the two bounds, a
    ''' change only recomputes ranges and does not rebuild the layers.
    ''' </summary>
    Public Shared ReadOnly ShapeNumStepsProperty As DependencyProperty =
        DependencyProperty.Register("ShapeNumSteps", GetType(Integer),
        GetType(MapView), New FrameworkPropertyMetadata(8,
        AddressOf ShapesRangesChanged))

    ''' <summary>
    ''' The default of 1 gives a two-stop gradient from white to the palette's first color. Changing
    ''' this value rebuilds the colorizer colors through the same callback as Palette.
    ''' </summary>
    Public Shared ReadOnly ShapeNumColorsProperty As DependencyProperty =
        DependencyProperty.Register("ShapeNumColors", GetType(Integer),
        GetType(MapView), New FrameworkPropertyMetadata(1, AddressOf PaletteChanged))

    ''' <summary>
    ''' True by default; a change only resizes the existing pie markers and does nothing in shapes
    ''' mode.
    ''' </summary>
    Public Shared ReadOnly CircleProportionalSizeFromIndicatorProperty As DependencyProperty =
        DependencyProperty.Register("CircleProportionalSizeFromIndicator", GetType(Boolean),
        GetType(MapView), New FrameworkPropertyMetadata(True, Sub(a, b) OnCircleProportionalSizeFromIndicatorPropertyChanged(a, b)))

    ''' <summary>
    ''' Holds the query's dimensions and indicators. It drives validation, the geographic dimension
    ''' and the indicator columns, and Actualizar does nothing while it is Nothing. There is no
    ''' change callback.
    ''' </summary>
    Public Shared ReadOnly ColumnsSourceProperty As DependencyProperty =
        DependencyProperty.Register("ColumnsSource", GetType(SydadexQueryColumnCollection), GetType(MapView))

    Public Shared ReadOnly PaletteProperty As DependencyProperty = _
        DependencyProperty.Register("Palette", GetType(DevExpress.Xpf.Charts.PredefinedPalette),
        GetType(MapView), New FrameworkPropertyMetadata(AddressOf PaletteChanged))

    ''' <summary>
    ''' Applied to the map only by SetSeleccion at the end of Actualizar; setting it on its own
    ''' changes nothing on screen.
    ''' </summary>
    Public Shared ReadOnly SelectedRowsProperty As DependencyProperty =
        DependencyProperty.Register("SelectedRows", GetType(IEnumerable(Of DataRow)), GetType(MapView))

    Public Shared ReadOnly ShowLegendProperty As DependencyProperty =
        DependencyProperty.Register("ShowLegend", GetType(Boolean), GetType(MapView),
        New FrameworkPropertyMetadata(AddressOf ShowLegendChanged))

    ''' <summary>
    ''' False: activating the view does not ask for a rebuild.
    ''' </summary>
    Public ReadOnly Property UpdateOnActivateView As Boolean = False Implements IPanelContentView.UpdateOnActivateView

#Region "Propiedades Dependencia"
    Public Property ItemsSource As DataTable
        Get
            Return GetValue(ItemsSourceProperty)
        End Get
        Set(value As DataTable)
            SetValue(ItemsSourceProperty, value)
        End Set
    End Property

    Public Property PanelType As PanelType
        Get
            Return GetValue(PanelTypeProperty)
        End Get
        Set(value As PanelType)
            SetValue(PanelTypeProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' Any change of panel type goes through a full Actualizar. That call returns at once for
    ''' non-map types or when ColumnsSource is Nothing.
    ''' </summary>
    Private Shared Sub PanelTypeChanged(obj As DependencyObject,
                                        e As DependencyPropertyChangedEventArgs)
        Dim this = DirectCast(obj, MapView)

        this.Actualizar()
    End Sub

    Public Property ShapeMaxValue As Double?
        Get
            Return GetValue(ShapeMaxValueProperty)
        End Get
        Set(value As Double?)
            SetValue(ShapeMaxValueProperty, value)
        End Set
    End Property

    Public Property ShapeMinValue As Double?
        Get
            Return GetValue(ShapeMinValueProperty)
        End Get
        Set(value As Double?)
            SetValue(ShapeMinValueProperty, value)
        End Set
    End Property

    Public Property ShapeNumSteps As Integer
        Get
            Return GetValue(ShapeNumStepsProperty)
        End Get
        Set(value As Integer)
            SetValue(ShapeNumStepsProperty, value)
        End Set
    End Property

    Public Property ShapeNumColors As Integer
        Get
            Return GetValue(ShapeNumColorsProperty)
        End Get
        Set(value As Integer)
            SetValue(ShapeNumColorsProperty, value)
        End Set
    End Property

    Private Shared Sub ShapesRangesChanged(obj As DependencyObject,
                                           e As DependencyPropertyChangedEventArgs)
        Dim this = DirectCast(obj, MapView)
        this.ActualizarRangesShapeColorizer()
    End Sub

    Public Property CircleProportionalSizeFromIndicator As Boolean
        Get
            Return GetValue(CircleProportionalSizeFromIndicatorProperty)
        End Get
        Set(value As Boolean)
            SetValue(CircleProportionalSizeFromIndicatorProperty, value)
        End Set
    End Property

    Private Shared Sub OnCircleProportionalSizeFromIndicatorPropertyChanged(mv As MapView, e As DependencyPropertyChangedEventArgs)
        mv.UpdateCirclesSizes()
    End Sub

    Public Property ColumnsSource As SydadexQueryColumnCollection
        Get
            Return GetValue(ColumnsSourceProperty)
        End Get
        Set(value As SydadexQueryColumnCollection)
            SetValue(ColumnsSourceProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' Nothing while ColumnsSource is Nothing. Otherwise the counts of these dimensions and of the
    ''' indicators are checked against the table's columns before any max or min is computed.
    ''' </summary>
    Public ReadOnly Property Dimensiones As IEnumerable(Of SydadexQueryColumn)
        Get
            Return ColumnsSource?.DimensionesUtiles().Cast(Of SydadexQueryColumn)()
        End Get
    End Property

    Public ReadOnly Property Indicadores As IEnumerable(Of SydadexQueryColumn)
        Get
            Return ColumnsSource?.IndicadoresUtiles().Cast(Of SydadexQueryColumn)()
        End Get
    End Property

    Public Property Palette As DevExpress.Xpf.Charts.PredefinedPalette
        Get
            Return GetValue(PaletteProperty)
        End Get
        Set(value As DevExpress.Xpf.Charts.PredefinedPalette)
            SetValue(PaletteProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' Also handles ShapeNumColors changes. The pie colorizer gets every palette color in order.
    ''' The shape colorizer gets either white followed by palette color 0, or the first
    ''' ShapeNumColors palette colors. With no palette, the pie colorizer is left empty and the
    ''' shape colorizer keeps its previous colors.
    ''' </summary>
    Private Shared Sub PaletteChanged(obj As DependencyObject,
                                      e As DependencyPropertyChangedEventArgs)
        Dim this = DirectCast(obj, MapView)

        this.SimpleColorizer.Colors.Clear()
        If this.Palette Is Nothing Then Exit Sub
        For i = 0 To this.Palette.Count - 1
            Dim color = this.Palette(i)
            this.SimpleColorizer.Colors.Add(color)
        Next

        'Colores para el shape file (si hay 2 colores, dejamos el de en medio el
        'blanco, ya que si no deja buenos quebrados)
        this.ShapeColorizer.Colors.Clear()
        ' A single color is turned into a gradient. For example, a palette starting with blue
        ' gives shapes that run from white at the low end to blue at the high end.
        If this.ShapeNumColors = 1 Then
            this.ShapeColorizer.Colors.Add(System.Windows.Media.Color.FromArgb(255, 255, 255, 255))
            this.ShapeColorizer.Colors.Add(this.Palette(0))
        Else
            For i = 0 To this.ShapeNumColors - 1
                Dim color = this.Palette(i)
                this.ShapeColorizer.Colors.Add(color)
            Next
        End If
    End Sub

    Public Property SelectedRows As IEnumerable(Of DataRow)
        Get
            Return GetValue(SelectedRowsProperty)
        End Get
        Set(value As IEnumerable(Of DataRow))
            SetValue(SelectedRowsProperty, value)
        End Set
    End Property

    Public Property ShowLegend As Boolean
        Get
            Return GetValue(ShowLegendProperty)
        End Get
        Set(value As Boolean)
            SetValue(ShowLegendProperty, value)
        End Set
    End Property

    Private Shared Sub ShowLegendChanged(obj As DependencyObject,
                                         e As DependencyPropertyChangedEventArgs)
        Dim this = DirectCast(obj, MapView)

        this.ActualizarLeyendaSiDebe()
    End Sub
#End Region

#Region "Propiedades No Dependencia"
    ''' <summary>
    ''' Raised from Map_SelectionChanged when the user changes the selection, never while
    ''' SetSeleccion is restoring it.
    ''' </summary>
    Public Event SelectionChanged As EventHandler

    ''' <summary>
    ''' Set by Map_SelectionChanged: for pie markers, all rows behind the selected markers; for
    ''' shapes, the rows found as selected items or as shape tags.
    ''' </summary>
    Public ReadOnly Property FilasSeleccionadas() As IEnumerable(Of DataRow) Implements IControlConSeleccion.FilasSeleccionadas

    ''' <summary>
    ''' True only while SetSeleccion assigns SelectedItems, so the map's SelectionChanged event this
    ''' causes does not reach listeners as a user selection.
    ''' </summary>
    Private RestableciendoSeleccion As Boolean

    ''' <summary>
    ''' Colors pie segments by their id, so each distinct SegmentId gets its own palette color.
    ''' SegmentId is the category value or the indicator alias, set in GenerateCircleLayer.
    ''' </summary>
    Private ReadOnly SimpleColorizer As KeyColorColorizer = New KeyColorColorizer() With {
        .ItemKeyProvider = New IdItemKeyProvider()
    }
    ''' <summary>
    ''' Reads each shape's "TotalValue" attribute, which GenerateShapeFileLayer fills with the
    ''' summed indicator. Its data range comes from CurrentMaxValue/CurrentMinValue, and its ranges
    ''' come from the Shape* properties.
    ''' </summary>
    Private ReadOnly ShapeColorizer As CustomColorizer = New CustomColorizer() With {
        .ValueProvider = New ShapeAttributeValueProvider() With {
        .AttributeName = "TotalValue"}
    }

    Private PrimerZoomHecho As Boolean = False
    ''' <summary>
    ''' Keeps GenerateShapeFileLayer from adding a second Loaded handler while an earlier one is
    ''' still waiting for the shapefile.
    ''' </summary>
    Private SuscritoALoaded As Boolean = False

#End Region

#Region "Constructores"

    Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
    End Sub
#End Region

#Region "Interface ControlConSeleccion"

    Public Sub SetSeleccion(rowViews As IEnumerable(Of DataRowView)) Implements IControlConSeleccion.SetSeleccion
    End Sub

    ''' <summary>
    ''' Pushes SelectedRows into the data layer. In shapes mode the rows become the selected items
    ''' directly. In circles mode each row is matched to the first pie whose Rows contain it.
    ''' Distinct keeps one entry per pie, so several rows at the same place select one marker once.
    ''' Nothing clears the selection.
    ''' </summary>
    Private Sub SetSeleccion()
        RestableciendoSeleccion = True
        Dim lay = TryCast(Map.Layers.LastOrDefault(), VectorLayer)
        If lay IsNot Nothing Then
            If SelectedRows IsNot Nothing Then
                If PanelType = Models.PanelType.Shapes Then
                    'Se pueden seleccionar varios items pintados del mapa a la vez
                    'si hay varias filas, algunas coinciden con el mismo item del mapa
                    lay.SelectedItems = SelectedRows.ToList()
                Else
                    'entre map items y rows no tienen porque coincidir 1 a 1
                    Dim mapPies = CType(lay.Data.DisplayItems, IEnumerable).Cast(Of MapPieWithRows)()
                    Dim selecciones = From row In SelectedRows
                                      Let mp = mapPies.FirstOrDefault(Function(pie) pie.Rows.Contains(row))
                                      Where mp IsNot Nothing
                                      Select mp
                    lay.SelectedItems = selecciones.Distinct().ToList()
                End If
            Else
                lay.SelectedItems = Nothing
            End If
        End If
        RestableciendoSeleccion = False
    End Sub

    ''' <summary>
    ''' Returns an empty array rather than Nothing when no vector layer is last, so callers can loop
    ''' over it without a check.
    ''' </summary>
    Private Function VectorItems() As IEnumerable(Of MapPieWithRows)
        Dim lay = TryCast(Map.Layers.LastOrDefault(), VectorLayer)
        Dim mapitems As IEnumerable(Of MapPieWithRows)
        If lay IsNot Nothing Then
            mapitems = CType(lay.Data.DisplayItems, IEnumerable).Cast(Of MapPieWithRows)()
        Else
            mapitems = New MapPieWithRows() {}
        End If
        Return mapitems
    End Function
#End Region

#Region "Propiedades de Vista"

    ''' <summary>
    ''' Resets the shapefile URI before the layer is added again; GenerateShapeFileLayer sets it
    ''' afterwards from the geographic dimension's map files. Circles mode uses the OpenStreetMap
    ''' tile layer as its base.
    ''' </summary>
    Private Function BaseLayerActual() As LayerBase
        If PanelType = Models.PanelType.Shapes Then
            ShapeAdapter().FileUri = Nothing
            Return ShapeFileLayer
        Else
            Return OpenStreetMapLayer
        End If
    End Function
    ''' <summary>
    ''' The data adapter of the last layer when it is a vector layer, otherwise Nothing.
    ''' </summary>
    Public ReadOnly Property DataAdapter As MapDataAdapterBase
        Get
            Dim lay = TryCast(Map.Layers.LastOrDefault(), VectorLayer)
            Return lay?.Data
        End Get
    End Property

    ''' <summary>
    ''' Layers are cleared before validation. A panel that fails ComprobacionesMapas or has
    ''' non-numeric indicators therefore ends up with an empty map and no error, while an exception
    ''' shows the message box and leaves whatever layers were already added.
    ''' </summary>
    Public Sub Actualizar() Implements IPanelContentView.Actualizar
        If Not PanelType.EsMapa() OrElse ColumnsSource Is Nothing Then Exit Sub
        Map.Layers.Clear()
        Try
            Dim mensaje = DataPanel.ComprobacionesMapas(ColumnsSource, ItemsSource, PanelType)
            If String.IsNullOrEmpty(mensaje) AndAlso ColumnsSource.IndicadoresNoNumericos(ItemsSource).Count = 0 Then
                ' Runs before the layers are added, so the shape colorizer knows the current
                ' max/min when the shapefile layer is colored.
                ActualizarDatosShapeColorizer()
                Map.Layers.Add(BaseLayerActual())
                ' In shapes mode this returns Nothing because the shapefile layer itself carries
                ' the data; in circles mode it returns the new pie layer, which is added after the
                ' base layer.
                Dim vectorlayer = GenerateLayer()
                If vectorlayer IsNot Nothing Then Map.Layers.Add(vectorlayer)
                ActualizarLeyendaSiDebe()
                SetSeleccion()
            End If
        Catch ex As Exception
            UserInteraction.Box(Common.Language.Literals.CouldNotGenerateTheMap, ex)
            Exit Sub
        End Try
    End Sub

    Private Sub ActualizarDatosShapeColorizer()
        ShapeColorizer.UpdateDataValues(CurrentMaxValue(), CurrentMinValue())
    End Sub

    Private Sub ActualizarRangesShapeColorizer()
        ShapeColorizer.UpdateRanges(ShapeMaxValue, ShapeMinValue, ShapeNumSteps)
    End Sub

    Private Function ShapeAdapter() As ShapefileDataAdapter
        Return DirectCast(ShapeFileLayer.Data, ShapefileDataAdapter)
    End Function

    ''' <summary>
    ''' Chooses the data layer by panel type. Only the circles branch returns a new layer; the
    ''' shapes branch fills the existing shapefile layer as a side effect.
    ''' </summary>
    Private Function GenerateLayer() As VectorLayer
        If PanelType = Models.PanelType.Shapes Then
            GenerateShapeFileLayer()
            Return Nothing
        Else
            Return GenerateCircleLayer()
        End If
    End Function

    Private Sub UpdateCirclesSizes()
        If PanelType = Models.PanelType.Circles Then
            For Each mpie In VectorItems()
                mpie.UpdateSize()
            Next
        End If
    End Sub

    ''' <summary>
    ''' A shapefile layer that is not loaded cannot be read, so the method subscribes once to Loaded
    ''' and returns. ActualizarCuandoShapesLoaded then reruns the whole Actualizar. Single()
    ''' requires exactly one indicator and one geographic dimension and throws otherwise; Actualizar
    ''' catches that.
    ''' </summary>
    Private Sub GenerateShapeFileLayer()
        If Not ShapeFileLayer.IsLoaded Then
            If Not SuscritoALoaded Then
                AddHandler ShapeFileLayer.Loaded, AddressOf ActualizarCuandoShapesLoaded
                SuscritoALoaded = True
            End If
            Exit Sub
        End If

        Dim indicador = Indicadores.Single()
        Dim dimgeo = ColumnsSource.DimensionesGeograficas().Single()

        Dim archivosMapa As New MapFiles(dimgeo.SydadexExpression.BusinessItem.MapPath)

        ' Setting the URI after BaseLayerActual cleared it makes the adapter load the shapes for
        ' this dimension's map.
        ShapeAdapter().FileUri = archivosMapa.ShpLocalUri

        Dim mapitems As New List(Of MapItem)

        Dim coordinates = dimgeo.ListadoDeCoordenadas()
        For Each row As DataRow In ItemsSource.Rows
            Dim coord = coordinates.FindCoordinateFor(row(dimgeo.AliasInterno).ToString())
            If coord Is Nothing Then Continue For

            ' For each row, searches all shapes for one whose attribute named AttributoDeMapa
            ' (name compared in upper case) has a value equal to the coordinate name. The first
            ' match wins, and rows with no matching shape are skipped.
            Dim shapeItem = ShapeAdapter().DisplayItems.Select(Function(mapitem)
                                                                   Return New With {
                                                                       .mapitem = mapitem,
                                                                       .linkAtt = mapitem.Attributes.Where(Function(att) att.Name.ToUpperInvariant().Equals(dimgeo.AttributoDeMapa.ToUpperInvariant())).FirstOrDefault()
                                                                   }
                                                               End Function).Where(Function(c) c.linkAtt IsNot Nothing AndAlso
                                                                                          c.linkAtt.Value = coord.Name).Select(Function(c) c.mapitem).FirstOrDefault()

            If shapeItem IsNot Nothing Then
                Dim fvp = shapeItem.Attributes("TotalValue")
                ' Several rows can land on the same shape, for example one row per year. Their
                ' indicator values are added into one TotalValue. The shape goes into mapitems
                ' only when the attribute is first created, so the zoom list holds each shape
                ' once.
                If fvp IsNot Nothing Then
                    fvp.Value += row(indicador.AliasInterno)
                Else
                    fvp = New MapItemAttribute With {
                        .Name = "TotalValue",
                        .Type = GetType(Double),
                        .Value = row(indicador.AliasInterno)
                    }
                    shapeItem.Attributes.Add(fvp)
                    mapitems.Add(shapeItem)
                End If
                ' The doubled braces leave a literal placeholder. For the value "X" and the format
                ' "N2", the pattern is "X", a line break, then "{TotalValue:N2}", which the map
                ' fills from the attribute.
                shapeItem.ToolTipPattern = $"{row(dimgeo.AliasInterno)}{vbCrLf}{{TotalValue:{indicador.StringFormat}}}"
            End If
        Next
        ' The ranges are recomputed after the totals exist, and the colorizer is attached last so
        ' the shapes are colored from the finished TotalValue attributes.
        ActualizarRangesShapeColorizer()
        HacerZoomSiToca(mapitems)
        'asignamos el mapcolorizer a la shapelayer
        ShapeFileLayer.Colorizer = ShapeColorizer
    End Sub

    ''' <summary>
    ''' Turns on animated zooming and fits the given items with a 0.15 margin factor. Circles mode
    ''' calls it from the layer's Loaded event, after turning springs off while the layer is built.
    ''' </summary>
    Private Sub HacerZoomSiToca(elements As IEnumerable(Of MapItem))
        Map.UseSprings = True
        Map.ZoomToFit(elements, 0.15F)
        PrimerZoomHecho = True
    End Sub

    ''' <summary>
    ''' Segment id used when there is a category dimension, so every pie colors the same category
    ''' the same way. Its signature matches SegmentIdIndicator so that either one can be the segment
    ''' selector.
    ''' </summary>
    Public Shared Function SegmentIdCategory(row As DataRow, indicador As SydadexQueryColumn, dimensionCategoria As SydadexQueryColumn) As String
        Return row(dimensionCategoria.AliasInterno).ToString()
    End Function

    ''' <summary>
    ''' Segment id used when there is no category dimension, so each indicator gets its own color
    ''' across all pies.
    ''' </summary>
    Public Shared Function SegmentIdIndicator(row As DataRow, indicador As SydadexQueryColumn, dimensionCategoria As SydadexQueryColumn) As String
        Return indicador.Alias
    End Function

    ''' <summary>
    ''' Sums the first indicator per value of the first geographic dimension. For example, rows (A,
    ''' 5), (A, 7) and (B, 4) give the totals 12 and 4, which is what a region's colored value adds
    ''' up to.
    ''' </summary>
    Private Function GroupedValues() As IEnumerable(Of Double)
        Dim dimgeo = ColumnsSource.DimensionesGeograficas().First()
        Dim indicador = Indicadores.First()
        Dim groups = From r As DataRow In ItemsSource.Rows
                     Group r By Key = r(dimgeo.AliasInterno) Into Group
                     Select [Group].Sum(Function(row) CDbl(row(indicador.AliasInterno)))
        Return groups
    End Function

    ''' <summary>
    ''' Before computing anything, checks that the table has exactly one column per dimension and
    ''' indicator. Until then it returns Double.MinValue instead of a maximum.
    ''' </summary>
    Private Function CurrentMaxValue() As Double
        'Se comprueba que estén todas las columnas en la tabla
        'porque el datasource  no se actualiza de una vez (si se itera por las columnas . 
        'La diferencia no debe ser más de 1
        If ItemsSource IsNot Nothing AndAlso
            Indicadores.Count > 0 AndAlso
            Dimensiones.Count + Indicadores.Count = ItemsSource.Columns.Count Then

            'si hay más de una dimension hay que hacer primero el group by 
            'y despues max del resultado
            If Dimensiones.Count > 1 And Indicadores.Count = 1 Then
                Return GroupedValues.Max()
            End If
            ' Builds one expression that adds up each indicator's own maximum, with each alias
            ' passed through EncorchetaSiToca. For the indicators A and B the expression is
            ' "Max(A)+Max(B)"; for a single indicator it is "Max(A)".
            Dim maxQuery = $"Max({String.Join($")+Max(", Indicadores.Select(Function(i) i.AliasInterno.EncorchetaSiToca()))})"
            Return ItemsSource.Compute(Of Double)(maxQuery)
        End If
        Return Double.MinValue
    End Function

    ''' <summary>
    ''' Mirror of CurrentMaxValue: the same column-count check, the grouped minimum for several
    ''' dimensions with one indicator, and a sum of per-indicator minimums otherwise, with
    ''' Double.MaxValue when the check fails.
    ''' </summary>
    Private Function CurrentMinValue() As Double
        'Se comprueba que estén todas las columnas en la tabla
        'porque el datasource  no se actualiza de una vez (si se itera por las columnas . 
        'La diferencia no debe ser más de 1
        If ItemsSource IsNot Nothing AndAlso
            Indicadores.Count > 0 AndAlso
            Dimensiones.Count + Indicadores.Count = ItemsSource.Columns.Count Then

            'si hay más de una dimension hay que hacer primero el group by 
            'y despues min del resultado
            If Dimensiones.Count > 1 And Indicadores.Count = 1 Then
                Return GroupedValues.Min()
            End If
            Dim minQuery = $"Min({String.Join($")+Min(", Indicadores.Select(Function(i) i.AliasInterno.EncorchetaSiToca()))})"
            Return ItemsSource.Compute(Of Double)(minQuery)
        End If
        Return Double.MaxValue
    End Function

    ''' <summary>
    ''' Builds one pie per distinct geographic value that has a coordinate. Each row adds one
    ''' segment per indicator and is kept in the pie's Rows for selection. Tooltips and sizes are
    ''' computed once all rows are in, and the layer zooms to its items when it loads.
    ''' </summary>
    Private Function GenerateCircleLayer() As VectorLayer
        Dim listaIndicadores = Me.Indicadores

        Dim dimgeo = DirectCast(ColumnsSource.DimensionesGeograficas().First(), SydadexQueryColumn)
        ' The first dimension other than the geographic one becomes the category; with none,
        ' segments are identified by indicator.
        Dim dimcat = Dimensiones.Where(Function(d) d IsNot dimgeo).FirstOrDefault()

        Dim segmentSelector As Func(Of DataRow, SydadexQueryColumn, SydadexQueryColumn, String)

        If dimcat Is Nothing Then
            segmentSelector = AddressOf SegmentIdIndicator
        Else
            segmentSelector = AddressOf SegmentIdCategory
        End If

        ' The maximum size squared divided by the current maximum value is the factor handed to
        ' every pie. For example, a maximum of 400 gives 3600 / 400 = 9.
        Dim sizeFactor = Pow(MaxItemSize, 2) / CurrentMaxValue()

        Dim colGeo = dimgeo.AliasInterno
        Dim cooGeo = dimgeo.ListadoDeCoordenadas()
        Dim pieDictionary = New StringDictionary(Of MapPieWithRows)()

        For Each row As DataRow In ItemsSource.Rows
            Dim valueColGeo = row(colGeo)
            Dim cooMap = cooGeo.FindCoordinateFor(valueColGeo.ToString())
            If cooMap Is Nothing Then Continue For
            ' Looks up the pie for this geographic value so rows that share a location add
            ' segments to the same marker. A new pie is added to the dictionary as soon as it is
            ' created.
            Dim pie As MapPieWithRows = pieDictionary.GetIfExists(valueColGeo)
            '11/12/2018 Se sacó fuera (el add) porque sino no añadia bien los datos , a pesar de hacer el update , no actualizaba los datos en el dictionary
            If pie Is Nothing Then
                pie = New MapPieWithRows(cooMap, valueColGeo, sizeFactor, Me)
                pieDictionary.Add(valueColGeo, pie)
            End If

            'Se usa para alojar los valores de los segmentos
            For Each indicador In listaIndicadores
                Dim val = row(indicador.AliasInterno)
                ' A DBNull indicator value becomes NaN so the segment can still hold a Double.
                If TypeOf (val) Is DBNull Then val = Double.NaN
                Dim mpieseg As New PieSegment() With {
                        .Value = val
                    }

                ' Stores the indicator column on the segment, where other code such as the tooltip
                ' template can reach it.
                mpieseg.Attributes.Add(New MapItemAttribute() With {
                                   .Name = "Indicator",
                                   .Type = GetType(Sql.Column),
                                   .Value = indicador
                                   })
                mpieseg.SegmentId = segmentSelector(row, indicador, dimcat)

                pie.Segments.Add(mpieseg)
            Next
            pie.AddRow(row)
        Next

        Dim vectorStorage As New MapItemStorage()

        For Each pie In pieDictionary.Values
            pie.UpdateToolTipPatternFromSegments()
            pie.UpdateSize()

            vectorStorage.Items.Add(pie)
        Next

        Dim vectorLayerGeneration = New VectorLayer()
        ' The tooltip template comes from the control's resources, and the layer is colored by
        ' SimpleColorizer, which is keyed on segment ids.
        vectorLayerGeneration.ToolTipContentTemplate = Resources("ToolTipTemplate")
        vectorLayerGeneration.Colorizer = SimpleColorizer
        vectorLayerGeneration.Data = vectorStorage

        Map.UseSprings = False

        AddHandler vectorLayerGeneration.Loaded,
            Sub()
                HacerZoomSiToca(vectorStorage.Items)
            End Sub

        Return vectorLayerGeneration
    End Function

    ''' <summary>
    ''' Nothing when there are no columns or no geographic dimension; the legend needs this column
    ''' before it shows anything.
    ''' </summary>
    Private Function ColumnaGeografica() As SydadexQueryColumn
        If ColumnsSource IsNot Nothing AndAlso ColumnsSource.Count > 0 Then
            Return DirectCast(ColumnsSource.DimensionesGeograficas().FirstOrDefault(), SydadexQueryColumn)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Always clears the legends first, so hiding the legend or switching to a non-map type removes
    ''' any existing one. Shapes get a color legend for the indicator with its number format.
    ''' Circles get one only once the pie layer has been added after the base layer, titled with the
    ''' category dimension or left blank.
    ''' </summary>
    Private Sub ActualizarLeyendaSiDebe()
        Map.Legends.Clear()

        If Not PanelType.EsMapa() OrElse Not ShowLegend OrElse ColumnaGeografica() Is Nothing Then Exit Sub
        Dim indicador = Indicadores.FirstOrDefault()
        If PanelType = Models.PanelType.Shapes Then
            If indicador IsNot Nothing Then
                Dim gradientLegend As New ColorListLegend With {
                        .Layer = ShapeFileLayer,
                        .Header = indicador.Alias,
                        .RangeStopsFormat = indicador.StringFormat
                    }
                Map.Legends.Add(gradientLegend)
            End If
        ElseIf Map.Layers.Count > 1 Then
            Dim legendCircles As New ColorListLegend
            If Dimensiones.Count > 1 Then
                Dim columnGeografica = ColumnaGeografica()
                Dim dimOK = Dimensiones.First(Function(column) column IsNot columnGeografica)
                legendCircles.Header = dimOK.Alias
            Else
                legendCircles.Header = String.Empty
            End If
            legendCircles.Layer = Map.Layers.LastOrDefault()
            Map.Legends.Add(legendCircles)
        End If
    End Sub

    ''' <summary>
    ''' Runs once per subscription: it removes itself, rebuilds now that the shapes can be read, and
    ''' then clears the flag so a later rebuild can subscribe again.
    ''' </summary>
    Private Sub ActualizarCuandoShapesLoaded(sender As Object, e As RoutedEventArgs)
        RemoveHandler ShapeFileLayer.Loaded, AddressOf ActualizarCuandoShapesLoaded
        Actualizar()
        SuscritoALoaded = False
    End Sub

    ''' <summary>
    ''' Turns the map's selection back into data rows. In shapes mode, shapes give the DataRows in
    ''' their Tag, and plain DataRow items are taken as they are. When the first item is neither,
    ''' FilasSeleccionadas keeps its previous value. In circles mode the rows of all selected pies
    ''' are flattened.
    ''' </summary>
    Private Sub Map_SelectionChanged(sender As Object, e As MapItemSelectionChangedEventArgs) Handles Map.SelectionChanged
        If PanelType = Models.PanelType.Shapes Then
            If TypeOf (CType(e.Selection, List(Of Object)).FirstOrDefault()) Is MapShapeBase Then
                _FilasSeleccionadas = CType(e.Selection, List(Of Object)) _
                .Where(Function(sel) TypeOf (sel) Is MapShapeBase AndAlso TypeOf (DirectCast(sel, MapItem).Tag) Is DataRow) _
                .Select(Function(sel) DirectCast(DirectCast(sel, MapItem).Tag, DataRow)) _
                .ToList()
            Else
                If TypeOf (CType(e.Selection, List(Of Object)).FirstOrDefault()) Is DataRow Then
                    _FilasSeleccionadas = CType(e.Selection, List(Of Object)).Cast(Of DataRow)()
                End If

            End If
        Else
            Dim circles = e.Selection.Where(Function(sel) TypeOf (sel) Is MapPieWithRows).Select(Function(sel) DirectCast(sel, MapPieWithRows)).ToList()
            _FilasSeleccionadas = circles. _
                SelectMany(Function(mPie) mPie.Rows). _
                ToList()
        End If

        If RestableciendoSeleccion = False Then RaiseEvent SelectionChanged(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Clears the selected items of every vector layer that has a selection collection.
    ''' Map_SelectionChanged then handles the resulting map selection change.
    ''' </summary>
    Public Sub ClearSelection() Implements IControlConSeleccion.ClearSelection
        For Each lay In Map.Layers
            If TypeOf (lay) Is VectorLayer AndAlso
                DirectCast(lay, VectorLayer).SelectedItems IsNot Nothing Then DirectCast(lay, VectorLayer).SelectedItems.Clear()
        Next
    End Sub

    ''' <summary>
    ''' Prints the map control as it is shown, including its layers and legends.
    ''' </summary>
    Public Function PrintableLink() As LinkBase Implements IPrintable.PrintableLink
        Return New PrintableControlLink(Map)
    End Function

#End Region

    ''' <summary>
    ''' Handler for the tile provider's web requests; it sets a Referer and a User-Agent on each
    ''' request.
    ''' </summary>
    Public Sub OpenStreetMapDataProvider_WebRequest(sender As Object, e As MapWebRequestEventArgs)
        e.Referer = "https://www.openstreetmap.org/"
        e.UserAgent = "Sydadex"
    End Sub
End Class
