' Models report chart panels and their data series as tree nodes derived from ClaseBase, each
' backed by a typed DataRow. Paneles sits under an Informe, builds a Panel for every BI_PANELES
' row and creates new panel rows linked either to the report or to a parent panel. Series sits
' under a Panel and wraps each BI_SERIES row as a Serie. A Serie's public chart-appearance
' properties read and write that row through private Mi* accessors, storing colors as ARGB
' integers and enums as their names. NuevaSerie adds a row and then calls AplicarPredeterminado,
' and the first serie's chart type decides how Series classifies the whole chart.
Imports System.ComponentModel
Imports System.Windows.Forms.DataVisualization
Imports Sydadex.BI.Core

Namespace Aplicaciones
''' <summary>
''' Container node under an Informe whose children are the panels of that report.
''' </summary>
<AttMetaClase(TiposBase.Paneles, TiposBase.Informe)>
Public NotInheritable Class Paneles
    Inherits ClaseBase
    ''' <summary>
    ''' The container has no row of its own, so Nothing is passed as its DataRow. Its children come
    ''' from BI_PANELES, and NewClaseHija wraps each of those rows as a Panel.
    ''' </summary>
    Public Sub New(padre As Informe)
        MyBase.New(padre, Nothing)
        Nombre = "Paneles"
        DefineHijos(Repo.Ds.BI_PANELES)
    End Sub
    ''' <summary>
    ''' Copies every descendant of type Panel, at any depth, into a new list, so callers can change
    ''' the result without touching the tree. The For Each casts each item to Panel, so
    ''' DescendientesTipo must yield only Panel instances for that type.
    ''' </summary>
    Public Function TodosLosPaneles() As IEnumerable(Of Panel)
        Dim Lista As New List(Of Panel)
        For Each P As Panel In DescendientesTipo(TiposBase.Panel)
            Lista.Add(P)
        Next
        Return Lista
    End Function
    Public Function SubPaneles() As IEnumerable(Of Panel)
        Dim Lista As New List(Of Panel)
        ' Each child is cast to Panel before its Tipo is checked. NewClaseHija only ever builds
        ' Panel, so this cast holds for children created here.
        For Each P As Panel In Hijos()
            If P.Tipo = TiposBase.Panel Then Lista.Add(P)
        Next
        Return Lista
    End Function
    ''' <summary>
    ''' Padre is the Informe handed to the constructor.
    ''' </summary>
    Public Function Informe() As Informe
        Return Padre()
    End Function
    Protected Overrides Function NewClaseHija(dr As DataRow) As ClaseBase
        Return New Panel(Me, dr)
    End Function
    Public Function NuevoPanelGrupo() As Panel
        Return NuevoPanelGrupoEn(Me)
    End Function
    ''' <summary>
    ''' Throws SydadexArgumentoNulo when carpetaPadre is Nothing. It accepts either this Paneles
    ''' container or an existing panel as the parent.
    ''' </summary>
    Public Function NuevoPanelGrupoEn(carpetaPadre As ClaseBase) As Panel
        If carpetaPadre Is Nothing Then Throw New Sydadex.Framework.General.SydadexArgumentoNulo()
        ' The division type is stored as the enum member's name, so TIPO_DIVISION receives the
        ' text "DivisionHorizontal".
        Dim tipoSubPanel As TiposDivisionPanel = TiposDivisionPanel.DivisionHorizontal
        ' The row always comes from this container's table, even when the new panel hangs under
        ' another panel. Only the link columns set below tell the two cases apart.
        Dim ND As SydadexService.dsBingo.BI_PANELESRow = TablaHijosNewRow()
        ' A panel created directly under the container is linked to the report through ID_INFORME
        ' and leaves ID_PANEL_PADRE unset. A panel created under another panel is linked only
        ' through ID_PANEL_PADRE.
        If carpetaPadre.Tipo = TiposBase.Paneles Then
            ND.ID_INFORME = Informe.Id
        Else
            ND.ID_PANEL_PADRE = carpetaPadre.Id
        End If

        ' The identifier comes from Repo.NuevoId rather than from the table, so ID_PANEL is set
        ' before the row is added.
        ND.ID_PANEL = Repo.NuevoId
        ND.DESCRIPCION = ""
        ND.NOMBRE = ""
        ND.TIPO_DIVISION = tipoSubPanel.ToString
        ND.ES_BASE = False
        ' The creation stamp uses local machine time, not UTC.
        ND.FECHA_CREACION = DateTime.Now
        ' The row is added to the child table before the Panel wrapper is built and positioned, so
        ' the wrapper refers to a row that is already in the table.
        TablaHijosRows.Add(ND)
        Dim Cons As New Panel(carpetaPadre, ND)
        ' The new panel is ordered after whatever the parent's Hijos() currently ends with, which
        ' places it last among its siblings.
        Cons.MoverDespuesDe(carpetaPadre.Hijos().Last())
        Return Cons
    End Function

End Class

''' <summary>
''' One chart series. Every persisted property maps to a column of its BI_SERIES row, and the parent
''' Series links it to its panel.
''' </summary>
<AttMetaClase(TiposBase.Serie, TiposBase.Series)>
Public NotInheritable Class Serie
    Inherits ClaseBase
    ''' <summary>
    ''' Each navigation helper walks up the parent chain: Series, then Panel, Informe and
    ''' Aplicacion. Each hop relies on the parent having the expected type.
    ''' </summary>
    Public Function Series() As Series
        Return Padre()
    End Function
    Public Function Panel() As Panel
        Return Series.Panel
    End Function
    Public Function Informe() As Informe
        Return Series.Panel.Informe
    End Function
    Public Function Aplicacion() As Aplicacion
        Return Series.Panel.Informe.Aplicacion
    End Function
    ''' <summary>
    ''' Casts the generic DataRow to the typed series row so that the accessors below can use named
    ''' columns.
    ''' </summary>
    Friend Function SerieRow() As SydadexService.dsBingo.BI_SERIESRow
        Return DataRow()
    End Function


#Region "Campos de base de datos"

#Region "Clientside"

    ''' <summary>
    ''' These private Mi* members do the raw column mapping. Any validation lives in the public
    ''' properties; ColorTransparency, for example, clamps before calling here.
    ''' </summary>
    Private Property MiColorTransparency() As Integer
        Get
            Return SerieRow.COLOR_TRANSPARENCY
        End Get
        Set(ByVal value As Integer)
            SerieRow.COLOR_TRANSPARENCY = value
        End Set
    End Property
    ''' <summary>
    ''' Colors are stored as signed ARGB integers. Both Integer.MinValue and Integer.MaxValue read
    ''' back as Color.Empty. For example, opaque FromArgb(0, 0, 128) stores -16777088 and reads back
    ''' as FromArgb(-16777088).
    ''' </summary>
    Private Property MiColor() As System.Drawing.Color
        Get
            If SerieRow.COLOR = Integer.MinValue Then
                Return Drawing.Color.Empty
            ElseIf SerieRow.COLOR = Integer.MaxValue Then
                Return Drawing.Color.Empty
            Else
                Return Drawing.Color.FromArgb(SerieRow.COLOR)
            End If
        End Get
        Set(value As System.Drawing.Color)
            ' Color equality also compares name and state, so only Color.Empty itself is stored as
            ' Integer.MaxValue. A fully transparent FromArgb(0) is stored as 0. A named color such
            ' as Color.Black reads back as an unnamed color with the same ARGB value.
            If value = Drawing.Color.Empty Then
                SerieRow.COLOR = Integer.MaxValue
            Else
                SerieRow.COLOR = value.ToArgb
            End If
        End Set
    End Property
    ''' <summary>
    ''' Uses the same integer encoding as MiColor. Color2 exposes it as the gradient end color.
    ''' </summary>
    Private Property MiBackGradientEndColor() As System.Drawing.Color
        Get
            If SerieRow.BACK_GRADIENT_END_COLOR = Integer.MinValue Then
                Return Drawing.Color.Empty
            ElseIf SerieRow.BACK_GRADIENT_END_COLOR = Integer.MaxValue Then
                Return Drawing.Color.Empty
            Else
                Return Drawing.Color.FromArgb(SerieRow.BACK_GRADIENT_END_COLOR)
            End If
        End Get
        Set(value As System.Drawing.Color)
            If value = Drawing.Color.Empty Then
                SerieRow.BACK_GRADIENT_END_COLOR = Integer.MaxValue
            Else
                SerieRow.BACK_GRADIENT_END_COLOR = value.ToArgb
            End If
        End Set
    End Property
    ''' <summary>
    ''' Enum columns hold member names. The getter parses the text only when it exactly matches one
    ''' of Enum.GetNames, case-sensitively. Numeric text, other casing or unknown names all fall
    ''' back to the default, here GradientStyle.None.
    ''' </summary>
    <ComponentModel.Browsable(True), ComponentModel.Category("Apariencia")>
    Private Property MiBackGradientType() As DataVisualization.Charting.GradientStyle
        Get
            Dim myType As Type = GetType(DataVisualization.Charting.GradientStyle)
            If [Enum].GetNames(myType).Contains(SerieRow.BACK_GRADIENT_TYPE) Then
                Return [Enum].Parse(myType, SerieRow.BACK_GRADIENT_TYPE)
            Else
                Return DataVisualization.Charting.GradientStyle.None
            End If
        End Get
        Set(ByVal value As DataVisualization.Charting.GradientStyle)
            SerieRow.BACK_GRADIENT_TYPE = value.ToString
        End Set
    End Property
    Private Property MiBackHatchStyle() As DataVisualization.Charting.ChartHatchStyle
        Get
            Dim myType As Type = GetType(DataVisualization.Charting.ChartHatchStyle)
            If [Enum].GetNames(myType).Contains(SerieRow.BACK_HATCH_STYLE) Then
                Return [Enum].Parse(myType, SerieRow.BACK_HATCH_STYLE)
            Else
                Return DataVisualization.Charting.ChartHatchStyle.None
            End If
        End Get
        Set(ByVal value As DataVisualization.Charting.ChartHatchStyle)
            SerieRow.BACK_HATCH_STYLE = value.ToString
        End Set
    End Property
    Private Property MiBorderColor() As System.Drawing.Color
        Get
            If SerieRow.BORDER_COLOR = Integer.MinValue Then
                Return Drawing.Color.Empty
            ElseIf SerieRow.BORDER_COLOR = Integer.MaxValue Then
                Return Drawing.Color.Empty
            Else
                Return Drawing.Color.FromArgb(SerieRow.BORDER_COLOR)
            End If
        End Get
        Set(value As System.Drawing.Color)
            If value = Drawing.Color.Empty Then
                SerieRow.BORDER_COLOR = Integer.MaxValue
            Else
                SerieRow.BORDER_COLOR = value.ToArgb
            End If
        End Set
    End Property
    ''' <summary>
    ''' The fallback here is NotSet, not Solid. AplicarPredeterminado writes Solid explicitly.
    ''' </summary>
    Private Property MiBorderStyle() As DataVisualization.Charting.ChartDashStyle
        Get
            Dim myType As Type = GetType(DataVisualization.Charting.ChartDashStyle)
            If [Enum].GetNames(myType).Contains(SerieRow.BORDER_STYLE) Then
                Return [Enum].Parse(myType, SerieRow.BORDER_STYLE)
            Else
                Return DataVisualization.Charting.ChartDashStyle.NotSet
            End If
        End Get
        Set(ByVal value As DataVisualization.Charting.ChartDashStyle)
            SerieRow.BORDER_STYLE = value.ToString
        End Set
    End Property
    Private Property MiBorderWidth() As Integer
        Get
            Return SerieRow.BORDER_WIDTH
        End Get
        Set(ByVal value As Integer)
            SerieRow.BORDER_WIDTH = value
        End Set
    End Property
    Private Property MiPalette() As DataVisualization.Charting.ChartColorPalette
        Get
            Dim myType As Type = GetType(DataVisualization.Charting.ChartColorPalette)
            If [Enum].GetNames(myType).Contains(SerieRow.PALETTE) Then
                Return [Enum].Parse(myType, SerieRow.PALETTE)
            Else
                Return DataVisualization.Charting.ChartColorPalette.None
            End If
        End Get
        Set(ByVal value As DataVisualization.Charting.ChartColorPalette)
            SerieRow.PALETTE = value.ToString
        End Set
    End Property
    Private Property MiShadowOffset() As Integer
        Get
            Return SerieRow.SHADOW_OFFSET
        End Get
        Set(ByVal value As Integer)
            SerieRow.SHADOW_OFFSET = value
        End Set
    End Property
    ''' <summary>
    ''' Both axis properties fall back to AxisType.Primary when the stored name does not match a
    ''' member.
    ''' </summary>
    Private Property MiXAxisType() As DataVisualization.Charting.AxisType
        Get
            Dim myType As Type = GetType(DataVisualization.Charting.AxisType)
            If [Enum].GetNames(myType).Contains(SerieRow.X_AXIS_TYPE) Then
                Return [Enum].Parse(myType, SerieRow.X_AXIS_TYPE)
            Else
                Return DataVisualization.Charting.AxisType.Primary
            End If
        End Get
        Set(ByVal value As DataVisualization.Charting.AxisType)
            SerieRow.X_AXIS_TYPE = value.ToString
        End Set
    End Property
    Private Property MiYAxisType() As DataVisualization.Charting.AxisType
        Get
            Dim myType As Type = GetType(DataVisualization.Charting.AxisType)
            If [Enum].GetNames(myType).Contains(SerieRow.Y_AXIS_TYPE) Then
                Return [Enum].Parse(myType, SerieRow.Y_AXIS_TYPE)
            Else
                Return DataVisualization.Charting.AxisType.Primary
            End If
        End Get
        Set(ByVal value As DataVisualization.Charting.AxisType)
            SerieRow.Y_AXIS_TYPE = value.ToString
        End Set
    End Property
    ''' <summary>
    ''' An unrecognized stored type reads as Column, which ObtenerTipoSerie classifies as Normal.
    ''' </summary>
    Private Property MiSerieType() As DataVisualization.Charting.SeriesChartType
        Get
            Dim myType As Type = GetType(DataVisualization.Charting.SeriesChartType)
            If [Enum].GetNames(myType).Contains(SerieRow.SERIE_TYPE) Then
                Return [Enum].Parse(myType, SerieRow.SERIE_TYPE)
            Else
                Return DataVisualization.Charting.SeriesChartType.Column
            End If
        End Get
        Set(ByVal value As DataVisualization.Charting.SeriesChartType)
            SerieRow.SERIE_TYPE = value.ToString
        End Set
    End Property

    Private Property MiXValueIndexed() As Boolean
        Get
            Return SerieRow.X_VALUE_INDEXED
        End Get
        Set(ByVal value As Boolean)
            SerieRow.X_VALUE_INDEXED = value
        End Set
    End Property
    Private Property MiShowLabelAsValue() As Boolean
        Get
            Return SerieRow.SHOW_LABEL_AS_VALUE
        End Get
        Set(ByVal value As Boolean)
            SerieRow.SHOW_LABEL_AS_VALUE = value
        End Set
    End Property
    Private Property MiMarkerColor() As System.Drawing.Color
        Get
            If SerieRow.MARKER_COLOR = Integer.MinValue Then
                Return Drawing.Color.Empty
            ElseIf SerieRow.MARKER_COLOR = Integer.MaxValue Then
                Return Drawing.Color.Empty
            Else
                Return Drawing.Color.FromArgb(SerieRow.MARKER_COLOR)
            End If
        End Get
        Set(value As System.Drawing.Color)
            If value = Drawing.Color.Empty Then
                SerieRow.MARKER_COLOR = Integer.MaxValue
            Else
                SerieRow.MARKER_COLOR = value.ToArgb
            End If
        End Set
    End Property
    Private Property MiMarkerBorderColor() As System.Drawing.Color
        Get
            If SerieRow.MARKER_BORDER_COLOR = Integer.MinValue Then
                Return Drawing.Color.Empty
            ElseIf SerieRow.MARKER_BORDER_COLOR = Integer.MaxValue Then
                Return Drawing.Color.Empty
            Else
                Return Drawing.Color.FromArgb(SerieRow.MARKER_BORDER_COLOR)
            End If
        End Get
        Set(value As System.Drawing.Color)
            If value = Drawing.Color.Empty Then
                SerieRow.MARKER_BORDER_COLOR = Integer.MaxValue
            Else
                SerieRow.MARKER_BORDER_COLOR = value.ToArgb
            End If
        End Set
    End Property
    Private Property MiMarkerSize() As Integer
        Get
            Return SerieRow.MARKER_SIZE
        End Get
        Set(ByVal value As Integer)
            SerieRow.MARKER_SIZE = value
        End Set
    End Property
    Private Property MiMarkerStep() As Integer
        Get
            Return SerieRow.MARKER_STEP
        End Get
        Set(ByVal value As Integer)
            SerieRow.MARKER_STEP = value
        End Set
    End Property
    Private Property MiMarkerStyle() As DataVisualization.Charting.MarkerStyle
        Get
            Dim myType As Type = GetType(DataVisualization.Charting.MarkerStyle)
            If [Enum].GetNames(myType).Contains(SerieRow.MARKER_STYLE) Then
                Return [Enum].Parse(myType, SerieRow.MARKER_STYLE)
            Else
                Return DataVisualization.Charting.MarkerStyle.None
            End If
        End Get
        Set(ByVal value As DataVisualization.Charting.MarkerStyle)
            SerieRow.MARKER_STYLE = value.ToString
        End Set
    End Property
    ''' <summary>
    ''' An unrecognized name reads as Emboss, while AplicarPredeterminado stores Default.
    ''' </summary>
    Private Property MiDrawingStyle() As DrawingStyles
        Get
            Dim myType As Type = GetType(DrawingStyles)
            If [Enum].GetNames(myType).Contains(SerieRow.DRAWING_STYLE) Then
                Return [Enum].Parse(myType, SerieRow.DRAWING_STYLE)
            Else
                Return DrawingStyles.Emboss
            End If
        End Get
        Set(ByVal value As DrawingStyles)
            SerieRow.DRAWING_STYLE = value.ToString
        End Set
    End Property

    ''' <summary>
    ''' Holds the font as converter text. LabelFont turns it into a Font object and back.
    ''' </summary>
    Private Property MiLabelFont() As String
        Get
            Return SerieRow.LABEL_FONT
        End Get
        Set(ByVal value As String)
            SerieRow.LABEL_FONT = value
        End Set
    End Property
    ''' <summary>
    ''' Unlike the other colors, Integer.MinValue reads back as Color.Black here, while
    ''' Integer.MaxValue still reads back as Color.Empty.
    ''' </summary>
    Private Property MiLabelFontColor() As System.Drawing.Color
        Get
            If SerieRow.LABEL_FONT_COLOR = Integer.MinValue Then
                Return Drawing.Color.Black
            ElseIf SerieRow.LABEL_FONT_COLOR = Integer.MaxValue Then
                Return Drawing.Color.Empty
            Else
                Return Drawing.Color.FromArgb(SerieRow.LABEL_FONT_COLOR)
            End If
        End Get
        Set(value As System.Drawing.Color)
            If value = Drawing.Color.Empty Then
                SerieRow.LABEL_FONT_COLOR = Integer.MaxValue
            Else
                SerieRow.LABEL_FONT_COLOR = value.ToArgb
            End If
        End Set
    End Property
    ''' <summary>
    ''' Here Integer.MinValue reads back as Color.Transparent rather than Empty. Writing Empty still
    ''' stores Integer.MaxValue.
    ''' </summary>
    Private Property MiLabelBackColor() As System.Drawing.Color
        Get
            If SerieRow.LABEL_BACK_COLOR = Integer.MinValue Then
                Return Drawing.Color.Transparent
            ElseIf SerieRow.LABEL_BACK_COLOR = Integer.MaxValue Then
                Return Drawing.Color.Empty
            Else
                Return Drawing.Color.FromArgb(SerieRow.LABEL_BACK_COLOR)
            End If
        End Get
        Set(value As System.Drawing.Color)
            If value = Drawing.Color.Empty Then
                SerieRow.LABEL_BACK_COLOR = Integer.MaxValue
            Else
                SerieRow.LABEL_BACK_COLOR = value.ToArgb
            End If
        End Set
    End Property

    ''' <summary>
    ''' Label and LegendText pass the column text through unchanged, with no conversion or default.
    ''' </summary>
    Public Property Label() As String
        Get
            Return SerieRow.LABEL
        End Get
        Set(value As String)
            SerieRow.LABEL = value
        End Set
    End Property
    Public Property LegendText() As String
        Get
            Return SerieRow.LEGEND_TEXT
        End Get
        Set(value As String)
            SerieRow.LEGEND_TEXT = value
        End Set
    End Property

#End Region

#End Region

#Region "Relaciones"
    ''' <summary>
    ''' A serie has no query of its own. It reports the main query of the panel that owns its
    ''' Series.
    ''' </summary>
    Public Function Consulta() As Consultas.Consulta
        Return Series.Panel.ConsultaPrincipal
    End Function
    ''' <summary>
    ''' Holds an arbitrary chart-side object. It is not written to the row, so it lasts only as long
    ''' as this instance.
    ''' </summary>
    Public Property DundasSerie As Object
    Public Sub New(padre As Series, dr As DataRow)
        MyBase.New(padre, dr)
    End Sub
    ''' <summary>
    ''' Writes a full default appearance through the public setters, so every value lands in the
    ''' row, including the clamped transparency. ChartType, the axis types, the label settings and
    ''' the label font are left as they are.
    ''' </summary>
    Public Sub AplicarPredeterminado()
        Dim colors() As Drawing.Color
        ' ReDim with upper bound 15 creates 16 slots (0 to 15), so colors.Length is 16.
        ReDim colors(15)
        Dim alpha As Integer = 255
        colors(0) = Drawing.Color.FromArgb(alpha, 153, 153, 255)
        colors(1) = Drawing.Color.FromArgb(alpha, 153, 51, 102)
        colors(2) = Drawing.Color.FromArgb(alpha, 255, 255, 204)
        colors(3) = Drawing.Color.FromArgb(alpha, 204, 255, 255)
        colors(4) = Drawing.Color.FromArgb(alpha, 102, 0, 102)
        colors(5) = Drawing.Color.FromArgb(alpha, 255, 128, 128)
        colors(6) = Drawing.Color.FromArgb(alpha, 0, 102, 204)
        colors(7) = Drawing.Color.FromArgb(alpha, 204, 204, 255)
        colors(8) = Drawing.Color.FromArgb(alpha, 0, 0, 128)
        colors(9) = Drawing.Color.FromArgb(alpha, 255, 0, 255)
        colors(10) = Drawing.Color.FromArgb(alpha, 255, 255, 0)
        colors(11) = Drawing.Color.FromArgb(alpha, 0, 255, 255)
        colors(12) = Drawing.Color.FromArgb(alpha, 128, 0, 128)
        colors(13) = Drawing.Color.FromArgb(alpha, 128, 0, 0)
        colors(14) = Drawing.Color.FromArgb(alpha, 0, 128, 128)
        colors(15) = Drawing.Color.FromArgb(alpha, 0, 0, 255)
        ' The position comes from enumerating Series, so this serie must already be among its
        ' parent's children. The index wraps modulo 16. For example, the serie at position 16
        ' takes colors(0) and position 19 takes colors(3).
        Dim B As Drawing.Color = colors.GetValue(Series.ToList.IndexOf(Me) Mod colors.Length)
        ' Fill and gradient end get the same color, so the TopBottom gradient set next starts out
        ' flat until Color2 is changed.
        Color = B
        Color2 = B
        BackGradientStyle = DataVisualization.Charting.GradientStyle.TopBottom
        BackHatchStyle = DataVisualization.Charting.ChartHatchStyle.None
        BorderStyle = DataVisualization.Charting.ChartDashStyle.Solid
        BorderColor = Drawing.Color.FromArgb(0, 0, 128)
        Palette = DataVisualization.Charting.ChartColorPalette.None
        DrawingStyle = DrawingStyles.Default
        ' This goes through the 0 to 100 clamp in ColorTransparency before it is stored.
        ColorTransparency = 0
        ShadowOffset = 0
        ShowLabelAsValue = False
        MarkerStep = 1
        MarkerBorderColor = Drawing.Color.FromArgb(0, 0, 128)
        ' The marker takes the same color as the fill chosen from the position table.
        MarkerColor = B
        MarkerSize = 10
        BorderWidth = 1
        MarkerStyle = DataVisualization.Charting.MarkerStyle.None
    End Sub
#End Region

#Region "Propiedades"
    ''' <summary>
    ''' Runtime-only link to a query object. It is hidden from property grids and is not stored in
    ''' the row.
    ''' </summary>
    <ComponentModel.Browsable(False)>
    Public Property Indicador As Consultas.ObjetoConsulta
    ''' <summary>
    ''' Clamps to the range 0 to 100 before storing. For example, 150 is stored as 100 and -5 as 0.
    ''' </summary>
    Public Property ColorTransparency() As Integer
        Get
            Return MiColorTransparency
        End Get
        Set(ByVal value As Integer)
            If value > 100 Then
                value = 100
            End If
            If value < 0 Then
                value = 0
            End If
            MiColorTransparency = value
        End Set
    End Property
    ''' <summary>
    ''' The public appearance properties forward to the Mi* accessors, which hold the encoding and
    ''' fallback rules.
    ''' </summary>
    Public Property Color() As System.Drawing.Color
        Get
            Return MiColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            MiColor = value
        End Set
    End Property
    ''' <summary>
    ''' Maps to the BACK_GRADIENT_END_COLOR column.
    ''' </summary>
    Public Property Color2() As System.Drawing.Color
        Get
            Return MiBackGradientEndColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            MiBackGradientEndColor = value
        End Set
    End Property
    Public Property BackGradientStyle() As DataVisualization.Charting.GradientStyle
        Get
            Return MiBackGradientType
        End Get
        Set(ByVal value As DataVisualization.Charting.GradientStyle)
            MiBackGradientType = value
        End Set
    End Property
    Public Property DrawingStyle() As DrawingStyles
        Get
            Return MiDrawingStyle
        End Get
        Set(ByVal value As DrawingStyles)
            MiDrawingStyle = value
        End Set
    End Property
    Public Property BackHatchStyle() As DataVisualization.Charting.ChartHatchStyle
        Get
            Return MiBackHatchStyle
        End Get
        Set(ByVal value As DataVisualization.Charting.ChartHatchStyle)
            MiBackHatchStyle = value
        End Set
    End Property
    Public Property ShadowOffset() As Integer
        Get
            Return MiShadowOffset
        End Get
        Set(ByVal value As Integer)
            MiShadowOffset = value
        End Set
    End Property
    Public Property BorderColor() As System.Drawing.Color
        Get
            Return MiBorderColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            MiBorderColor = value
        End Set
    End Property
    Public Property BorderStyle() As DataVisualization.Charting.ChartDashStyle
        Get
            Return MiBorderStyle
        End Get
        Set(ByVal value As DataVisualization.Charting.ChartDashStyle)
            MiBorderStyle = value
        End Set
    End Property
    Public Property BorderWidth() As Integer
        Get
            Return MiBorderWidth
        End Get
        Set(ByVal value As Integer)
            MiBorderWidth = value
        End Set
    End Property
    Public Property Palette() As DataVisualization.Charting.ChartColorPalette
        Get
            Return MiPalette
        End Get
        Set(ByVal value As DataVisualization.Charting.ChartColorPalette)
            MiPalette = value
        End Set
    End Property
    Public Property XAxisType() As DataVisualization.Charting.AxisType
        Get
            Return MiXAxisType
        End Get
        Set(ByVal value As DataVisualization.Charting.AxisType)
            MiXAxisType = value
        End Set
    End Property
    Public Property YAxisType() As DataVisualization.Charting.AxisType
        Get
            Return MiYAxisType
        End Get
        Set(ByVal value As DataVisualization.Charting.AxisType)
            MiYAxisType = value
        End Set
    End Property
    ''' <summary>
    ''' Maps to SERIE_TYPE. Series.TipoGrafico reads it from the first serie only, and
    ''' AplicaTipoSerie writes it to every serie.
    ''' </summary>
    Public Property ChartType() As DataVisualization.Charting.SeriesChartType
        Get
            Return MiSerieType
        End Get
        Set(ByVal value As DataVisualization.Charting.SeriesChartType)
            MiSerieType = value
        End Set
    End Property
    Public Property XValueIndexed() As Boolean
        Get
            Return MiXValueIndexed
        End Get
        Set(ByVal value As Boolean)
            MiXValueIndexed = value
        End Set
    End Property
    Public Property ShowLabelAsValue() As Boolean
        Get
            Return MiShowLabelAsValue
        End Get
        Set(ByVal value As Boolean)
            MiShowLabelAsValue = value
        End Set
    End Property

    Public Property LabelBackColor() As System.Drawing.Color
        Get
            Return MiLabelBackColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            MiLabelBackColor = value
        End Set
    End Property
    Public Property LabelFontColor() As System.Drawing.Color
        Get
            Return MiLabelFontColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            MiLabelFontColor = value
        End Set
    End Property
    ''' <summary>
    ''' Parses the stored text with the Font type converter. When the conversion gives Nothing, a
    ''' fixed 8 pt default is returned instead.
    ''' </summary>
    Public Property LabelFont() As System.Drawing.Font
        Get
            Dim conv As TypeConverter = System.ComponentModel.TypeDescriptor.GetConverter(GetType(Drawing.Font))
            Dim ee As System.Drawing.Font = conv.ConvertFromString(MiLabelFont)
            ' The default font is built on every read, even when the stored font is used.
            Dim bb As System.Drawing.Font = conv.ConvertFromString("Microsoft Sans Serif; 8pt")
            Return If(ee, bb)
        End Get
        Set(ByVal value As System.Drawing.Font)
            ' ConvertToString here and ConvertFromString in the getter both use the current
            ' culture, so the stored text depends on the culture it was written in.
            Dim conv As TypeConverter = TypeDescriptor.GetConverter(GetType(Drawing.Font))
            MiLabelFont = conv.ConvertToString(value)
        End Set
    End Property
    Public Property MarkerColor() As System.Drawing.Color
        Get
            Return MiMarkerColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            MiMarkerColor = value
        End Set
    End Property
    Public Property MarkerBorderColor() As System.Drawing.Color
        Get
            Return MiMarkerBorderColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            MiMarkerBorderColor = value
        End Set
    End Property
    Public Property MarkerSize() As Integer
        Get
            Return MiMarkerSize
        End Get
        Set(ByVal value As Integer)
            MiMarkerSize = value
        End Set
    End Property
    Public Property MarkerStep() As Integer
        Get
            Return MiMarkerStep
        End Get
        Set(ByVal value As Integer)
            MiMarkerStep = value
        End Set
    End Property
    Public Property MarkerStyle() As DataVisualization.Charting.MarkerStyle
        Get
            Return MiMarkerStyle
        End Get
        Set(ByVal value As DataVisualization.Charting.MarkerStyle)
            MiMarkerStyle = value
        End Set
    End Property

#End Region

End Class

''' <summary>
''' Per-panel collection of Serie objects backed by BI_SERIES rows. It supports enumeration,
''' indexing and chart-type classification.
''' </summary>
<AttMetaClase(TiposBase.Series, TiposBase.Panel)>
Public NotInheritable Class Series
    Inherits ClaseBase
    Implements IEnumerable(Of Serie)
    ''' <summary>
    ''' As with Paneles, the collection node has no row. Its children come from BI_SERIES, and
    ''' NewClaseHija builds a Serie for each row.
    ''' </summary>
    Public Sub New(padre As Panel)
        MyBase.New(padre, Nothing)
        Nombre = "Series"
        DefineHijos(Repo.Ds.BI_SERIES)
    End Sub
    Public Function Panel() As Panel
        Return Padre()
    End Function
    Protected Overrides Function NewClaseHija(dr As DataRow) As ClaseBase
        Return New Serie(Me, dr)
    End Function
    ''' <summary>
    ''' Takes a snapshot of the current children cast to Serie, so adding children during
    ''' enumeration does not affect a loop already running.
    ''' </summary>
    Public Function GetEnumerator() As IEnumerator(Of Serie) Implements IEnumerable(Of Serie).GetEnumerator
        Dim Lista As New List(Of Serie)
        For Each S As Serie In Hijos()
            Lista.Add(S)
        Next
        Return Lista.GetEnumerator
    End Function
    ''' <summary>
    ''' The non-generic enumerator returns Hijos' own enumerator directly, with no snapshot and no
    ''' cast.
    ''' </summary>
    Public Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
        Return Hijos.GetEnumerator
    End Function
    ''' <summary>The series at a position (from 0), in the chart's order.</summary>
    Default Public Overloads ReadOnly Property Item(ByVal indice As Integer) As Serie
        Get
            ' ElementAt throws ArgumentOutOfRangeException for an index below 0 or at or beyond
            ' the number of children.
            Return Hijos.ElementAt(indice)
        End Get
    End Property
    ''' <summary>
    ''' Creates and stores a new series row for this panel, then returns a wrapper with default
    ''' appearance applied.
    ''' </summary>
    Public Function NuevaSerie() As Serie
        Dim ND As SydadexService.dsBingo.BI_SERIESRow = TablaHijosNewRow()
        ND.ID_SERIE = Repo.NuevoId
        ND.ID_PANEL = Panel.Id
        ' Count is taken before the row is added, and + binds tighter than &. With two existing
        ' series the name is "Serie 3". After one of three is removed, the next new serie is again
        ' named "Serie 3".
        ND.NOMBRE = "Serie " & Me.Count + 1
        TablaHijosRows.Add(ND)
        Dim Sr As New Serie(Me, ND)
        ' Defaults are applied only after the row is in the table, because the chosen color
        ' depends on the serie's position among Series.
        Sr.AplicarPredeterminado()
        Return Sr
    End Function
    ''' <summary>
    ''' Only the first serie decides the classification. With no series the result is Normal.
    ''' </summary>
    Public Function TipoGrafico() As TiposGraficos
        Dim unaSerie = Me.FirstOrDefault()
        If unaSerie IsNot Nothing Then
            Return ObtenerTipoSerie(unaSerie.ChartType)
        Else
            Return TiposGraficos.Normal
        End If
    End Function
    ''' <summary>
    ''' Does nothing when there are no series. Otherwise the first row's SERIE_TYPE is written
    ''' directly, and then every serie, the first included, gets the same type through ChartType.
    ''' </summary>
    Public Sub AplicaTipoSerie(ByVal t As Charting.SeriesChartType)
        If Me.FirstOrDefault IsNot Nothing Then
            CType(Me.First.DataRow, SydadexService.dsBingo.BI_SERIESRow).SERIE_TYPE = t.ToString
            For Each unaSerie In Me
                unaSerie.ChartType = t
            Next
        End If
    End Sub
    ''' <summary>
    ''' Pie, Doughnut, Radar, Polar, Funnel and Pyramid give Exclusivo. Bar, StackedBar and
    ''' StackedBar100 give Horizontal. Any other type, such as Line or Column, gives Normal.
    ''' </summary>
    Public Function ObtenerTipoSerie(ByVal t As Charting.SeriesChartType) As TiposGraficos
        If t = Charting.SeriesChartType.Pie _
        Or t = Charting.SeriesChartType.Doughnut _
        Or t = Charting.SeriesChartType.Radar _
        Or t = Charting.SeriesChartType.Polar _
        Or t = Charting.SeriesChartType.Funnel _
        Or t = Charting.SeriesChartType.Pyramid Then
            Return TiposGraficos.Exclusivo
        ElseIf t = Charting.SeriesChartType.Bar _
            Or t = Charting.SeriesChartType.StackedBar _
            Or t = Charting.SeriesChartType.StackedBar100 Then
            Return TiposGraficos.Horizontal
        Else
            Return TiposGraficos.Normal
        End If
    End Function
End Class
End Namespace
