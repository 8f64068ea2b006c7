' Holds property-grid adapters for parts of a chart and for non-chart panels. PropiedadesEje reads
' and writes a chart Axis directly, and after every change it serializes itself to XML into a
' Propiedad so the axis settings persist; its constructor reads that XML back. PropiedadesSerie
' mirrors each setting into a Serie model and, when present, into the displayed Series, and it can
' spread a chart type to related series. PropiedadesWeb, PropiedadesArbol and PropiedadesForm keep
' their values in keyed entries of Propiedades from PropiedadesPanelBase and report their
' presentation type.
#Region "Importaciones"

Imports System.ComponentModel
Imports Sydadex.BI.Aplicaciones
Imports System.Windows.Forms.DataVisualization.Charting
Imports Sydadex.BI.Recursos
Imports System.Xml.Serialization
Imports System.IO

#End Region

Namespace PropiedadesGraficos

#Region "Eje"

    ''' <summary>
    ''' Axis values live only in the bound Axis; the class itself holds just the two auto-scale
    ''' flags. Color and Font properties are XmlIgnore and are carried instead by their Num and
    ''' FontString twins, which XmlSerializer can write as an integer and a string.
    ''' </summary>
    <Serializable()> _
    Public Class PropiedadesEje
        Inherits PropiedadesParteGrafico

        ''' <summary>
        ''' Never Nothing after construction: the parameterless constructor creates a detached Axis
        ''' and the other constructor rejects Nothing.
        ''' </summary>
        <NonSerialized()> _
        Private Eje As Axis

        ''' <summary>
        ''' Target of SerializarCambios. It stays Nothing in the parameterless constructor and until
        ''' the last line of the other one, which stops setters run during loading from writing
        ''' back.
        ''' </summary>
        <NonSerialized()> _
        Private Prop As Propiedad

        ''' <summary>
        ''' Field initializers run before the constructor body, so this serializer, built from the
        ''' runtime type, is ready both for reading stored XML in the constructor and for writing in
        ''' SerializarCambios.
        ''' </summary>
        <NonSerialized()> _
        Private Serializer As XmlSerializer = New XmlSerializer(Me.GetType())

        ''' <summary>
        ''' Used by XmlSerializer when it reads stored XML. The detached Axis gives the property
        ''' setters something to write into, and because Prop is Nothing their SerializarCambios
        ''' calls do nothing.
        ''' </summary>
        Public Sub New()
            ' Constructor vacío apto para serialización
            Eje = New Axis
        End Sub

        Public Sub New(ByVal e As System.Windows.Forms.DataVisualization.Charting.Axis, ByVal miProp As Propiedad)
            If e Is Nothing Then Throw New ArgumentNullException("e")
            If miProp Is Nothing Then Throw New ArgumentNullException("miProp")
            Eje = e
            ' Axes whose name starts with Y, in any case, get N0 labels (group separators, no
            ' decimals). This is set ahead of the stored or default values handled below.
            If Eje.Name.StartsWith("Y", StringComparison.OrdinalIgnoreCase) Then Eje.LabelStyle.Format = "N0"

            ' A non-empty Valor is taken as XML written earlier by SerializarCambios. It is read
            ' into a second, detached PropiedadesEje, and that copy is passed together with Me to
            ' CopiaPropiedadesHomonimas.
            If miProp.Valor <> "" Then
                Using sr As New StringReader(miProp.Valor)
                    Dim propiedades As PropiedadesEje = CType(Serializer.Deserialize(sr), PropiedadesEje)
                    UI.Comun.UIHelpers.CopiaPropiedadesHomonimas(Me, propiedades)
                End Using
            Else
                ' Defaults for an axis with nothing stored: label size 11 in the current font
                ' family, an automatic minimum and maximum (both set to NaN on the axis), and no
                ' major-grid dash style on X axes. Prop is still Nothing at this point, so these
                ' defaults are not written to Valor until the first edit.
                Eje.LabelStyle.Font = New System.Drawing.Font(Eje.LabelStyle.Font.Name, 11)
                AutoMaximum = True
                AutoMinimum = True
                If Eje.Name.StartsWith("X", StringComparison.OrdinalIgnoreCase) Then
                    ' En el eje de abcisas por defecto no hay líneas de división
                    Eje.MajorGrid.LineDashStyle = ChartDashStyle.NotSet
                End If
            End If
            ' Assigned last so that the setters run above do not write into miProp. From here on,
            ' every setter rewrites miProp.Valor.
            Prop = miProp
        End Sub

        ''' <summary>
        ''' Serializes the whole object, so each edit rewrites Valor with every property, including
        ''' the hidden Num and FontString twins. An instance built by the parameterless constructor
        ''' is never written, because its Prop is Nothing.
        ''' </summary>
        Public Sub SerializarCambios()
            If Prop IsNot Nothing Then
                Using sw As New StringWriter
                    Serializer.Serialize(sw, Me)
                    sw.Close()
                    Prop.Valor = sw.ToString
                End Using
            End If
        End Sub

#Region "Eje"

        <Category("Eje")> _
        Public Property Interlaced() As Boolean
            Get
                Return Eje.IsInterlaced
            End Get
            Set(ByVal value As Boolean)
                ' Each axis setter writes straight to Eje and then re-serializes, so the display
                ' and the stored XML change together.
                Eje.IsInterlaced = value
                SerializarCambios()
            End Set
        End Property

        ''' <summary>
        ''' Integer twin of InterlacedColor for XML. XmlSerializer writes this ARGB value, and
        ''' reading it back goes through the InterlacedColor setter, which serializes again.
        ''' </summary>
        <Browsable(False)> _
        Public Property InterlacedColorNum() As Integer
            Get
                Return InterlacedColor.ToArgb
            End Get
            Set(ByVal value As Integer)
                InterlacedColor = Color.FromArgb(value)
            End Set
        End Property

        <Category("Eje"), XmlIgnore()> _
        Public Property InterlacedColor() As Color
            Get
                Return Eje.InterlacedColor
            End Get
            Set(ByVal value As Color)
                Eje.InterlacedColor = value
                SerializarCambios()
            End Set
        End Property

        ''' <summary>
        ''' Same ARGB pairing as InterlacedColorNum, here for LineColor.
        ''' </summary>
        <Browsable(False)> _
        Public Property LineColorNum() As Integer
            Get
                Return LineColor.ToArgb
            End Get
            Set(ByVal value As Integer)
                LineColor = Color.FromArgb(value)
            End Set
        End Property

        <Category("Eje"), XmlIgnore()> _
        Public Property LineColor() As Color
            Get
                Return Eje.LineColor
            End Get
            Set(ByVal value As Color)
                ' One colour drives the axis line, its major grid lines and its major tick marks
                ' together; the getter reports only the axis line colour.
                Eje.LineColor = value
                Eje.MajorGrid.LineColor = value
                Eje.MajorTickMark.LineColor = value
                SerializarCambios()
            End Set
        End Property

        <Category("Eje")> _
        Public Property LineStyle() As ChartDashStyle
            Get
                Return Eje.LineDashStyle
            End Get
            Set(ByVal value As ChartDashStyle)
                Eje.LineDashStyle = value
                SerializarCambios()
            End Set
        End Property

        <Category("Eje")> _
        Public Property GridStyle() As ChartDashStyle
            Get
                Return Eje.MajorGrid.LineDashStyle
            End Get
            Set(ByVal value As ChartDashStyle)
                Eje.MajorGrid.LineDashStyle = value
                SerializarCambios()
            End Set
        End Property

        <Category("Eje")> _
        Public Property LineWidth() As Integer
            Get
                Return Eje.LineWidth
            End Get
            Set(ByVal value As Integer)
                Eje.LineWidth = value
                SerializarCambios()
            End Set
        End Property

#End Region

#Region "Escala"

        ''' <summary>
        ''' The auto-scale flags are kept beside the axis, and the getters also treat a NaN bound on
        ''' the axis as automatic.
        ''' </summary>
        Private _Automaximum As Boolean

        Private _AutoMinimum As Boolean

        <Category("Escala")> _
        Public Property AutoMinimum() As Boolean
            Get
                ' Example: after AutoMinimum = False with Eje.Minimum still NaN, this still
                ' returns True. Clearing the flag alone does not give a fixed minimum; assigning a
                ' number to Minimum does.
                Return _AutoMinimum Or Double.IsNaN(Eje.Minimum)
            End Get
            Set(ByVal value As Boolean)
                _AutoMinimum = value
                ' Setting True drops any fixed bound by writing NaN, while setting False leaves
                ' the axis value as it is.
                If value Then Eje.Minimum = Double.NaN
                SerializarCambios()
            End Set
        End Property

        <Category("Escala")> _
        Public Property AutoMaximum() As Boolean
            Get
                Return _Automaximum Or Double.IsNaN(Eje.Maximum)
            End Get
            Set(ByVal value As Boolean)
                _Automaximum = value
                If value Then Eje.Maximum = Double.NaN
                SerializarCambios()
            End Set
        End Property

        <Category("Escala")> _
        Public Property Minimum() As Double
            Get
                ' Reports NaN while AutoMinimum holds, so the grid shows no number for an
                ' automatic bound.
                If AutoMinimum Then Return Double.NaN
                Return Eje.Minimum
            End Get
            Set(ByVal value As Double)
                Eje.Minimum = value
                ' A real number turns the automatic flag off, and that call serializes once more.
                ' Example: Minimum = 10 stores 10 on the axis and AutoMinimum becomes False.
                ' Minimum = NaN leaves the flag alone but makes AutoMinimum read True through the
                ' NaN check.
                If Not Double.IsNaN(value) Then AutoMinimum = False
                SerializarCambios()
            End Set
        End Property

        <Category("Escala")> _
        Public Property Maximum() As Double
            Get
                If AutoMaximum Then Return Double.NaN
                Return Eje.Maximum
            End Get
            Set(ByVal value As Double)
                Eje.Maximum = value
                ' Same rule as Minimum, applied to the upper bound.
                If Not Double.IsNaN(value) Then AutoMaximum = False
                SerializarCambios()
            End Set
        End Property

        <Category("Escala")> _
        Public Property StartFromZero() As Boolean
            Get
                Return Eje.IsStartedFromZero
            End Get
            Set(ByVal value As Boolean)
                Eje.IsStartedFromZero = value
                ' Starting from zero uses the automatic minimum, so any fixed minimum is discarded
                ' (set to NaN); turning it off does not restore the earlier value.
                If value Then
                    AutoMinimum = True
                End If
                SerializarCambios()
            End Set
        End Property

        <Category("Escala")> _
        Public Property Reverse() As Boolean
            Get
                Return Eje.IsReversed
            End Get
            Set(ByVal value As Boolean)
                Eje.IsReversed = value
                SerializarCambios()
            End Set
        End Property

        <Category("Escala")> _
        Public Property Interval() As Double
            Get
                Return Eje.Interval
            End Get
            Set(ByVal value As Double)
                ' Assigned to the axis as given; IntervalDateType below sets the date unit that
                ' the interval is counted in.
                Eje.Interval = value
                SerializarCambios()
            End Set
        End Property

        <Category("Escala")> _
        Public Property IntervalDateType() As DateTimeIntervalType
            Get
                Return Eje.IntervalType
            End Get
            Set(ByVal value As DateTimeIntervalType)
                Eje.IntervalType = value
                SerializarCambios()
            End Set
        End Property

#End Region

#Region "Etiquetas"

        <Category("Etiquetas")> _
        Public Property Angle() As Integer
            Get
                ' The grid uses the opposite sign from the axis: entering 45 stores -45 in
                ' LabelStyle.Angle and reads back as 45.
                Return -Eje.LabelStyle.Angle
            End Get
            Set(ByVal value As Integer)
                ' A value beyond 90 in either direction is ignored and the previous angle is kept,
                ' yet the current state is still serialized.
                If Math.Abs(value) <= 90 Then Eje.LabelStyle.Angle = -value
                SerializarCambios()
            End Set
        End Property

        ''' <summary>
        ''' Same ARGB pairing as InterlacedColorNum, here for the label ForeColor.
        ''' </summary>
        <Browsable(False)> _
        Public Property FontColorNum() As Integer
            Get
                Return ForeColor.ToArgb
            End Get
            Set(ByVal value As Integer)
                ForeColor = Color.FromArgb(value)
            End Set
        End Property

        <Category("Etiquetas"), XmlIgnore()> _
        Public Property ForeColor() As Color
            Get
                Return Eje.LabelStyle.ForeColor
            End Get
            Set(ByVal value As Color)
                Eje.LabelStyle.ForeColor = value
                SerializarCambios()
            End Set
        End Property

        <Category("Etiquetas")> _
        Public Property Format() As String
            Get
                Return Eje.LabelStyle.Format
            End Get
            Set(ByVal value As String)
                Eje.LabelStyle.Format = value
                SerializarCambios()
            End Set
        End Property

        ''' <summary>
        ''' Font is XmlIgnore, so it is saved as the string produced by the Font type converter and
        ''' rebuilt from that string by the setter.
        ''' </summary>
        <Browsable(False)> _
        Public Property FontString() As String
            Get
                Return ComponentModel.TypeDescriptor.GetConverter(GetType(System.Drawing.Font)).ConvertToString(Me.Font)
            End Get
            Set(ByVal value As String)
                ' ConvertFromString returns Object, so the result is cast back to Font before it
                ' goes through the Font setter, which serializes.
                Dim _font As System.Drawing.Font = CType(ComponentModel.TypeDescriptor.GetConverter(GetType(System.Drawing.Font)).ConvertFromString(value), System.Drawing.Font)
                Me.Font = _font
            End Set
        End Property

        <Category("Etiquetas"), XmlIgnore()> _
        Public Property Font() As Font
            Get
                Return Eje.LabelStyle.Font
            End Get
            Set(ByVal value As Font)
                Eje.LabelStyle.Font = value
                SerializarCambios()
            End Set
        End Property

#End Region

    End Class

#End Region

#Region "Serie"

    ''' <summary>
    ''' Getters read only the Serie model, while setters write the model first and then the
    ''' displayed Series when one is present.
    ''' </summary>
    Friend Class PropiedadesSerie
        Inherits PropiedadesParteGrafico

#Region "Miembros"

        Private Serie As Serie

        ''' <summary>
        ''' May be Nothing, in which case each setter updates only Serie.
        ''' </summary>
        Private DundasSerie As System.Windows.Forms.DataVisualization.Charting.Series

#End Region

        Public Sub New(ByVal s As Serie, ByVal ds As System.Windows.Forms.DataVisualization.Charting.Series)
            Serie = s
            DundasSerie = ds
            Reset()
        End Sub

#Region "Color"

        <Category("Color")> _
        Public Property ColorTransparency() As Integer
            Get
                Return Serie.ColorTransparency

            End Get
            Set(ByVal Value As Integer)
                ' Transparency is a percentage, clamped to 0–100 before it is stored.
                If Value > 100 Then Value = 100
                If Value < 0 Then Value = 0
                Serie.ColorTransparency = Value
                ' Serie keeps the colour and the transparency apart; only the displayed colour
                ' gets alpha = (100 − t) × 255 / 100, rounded by CInt. Example: t = 30 gives
                ' 178.5, which CInt rounds to 178; t = 0 gives 255, fully opaque.
                If Not DundasSerie Is Nothing Then DundasSerie.Color = Color.FromArgb(CInt((100 - ColorTransparency) * 255 / 100), Color)
            End Set
        End Property

        <Category("Color")> _
        Public Property Color() As Color
            Get
                Return Serie.Color
            End Get
            Set(ByVal value As Color)
                Serie.Color = value
                ' Reapplies the current transparency to the new colour, so a colour change keeps
                ' the alpha; no alpha is added to the colour stored in Serie.
                If Not DundasSerie Is Nothing Then DundasSerie.Color() = Color.FromArgb(CInt((100 - ColorTransparency) * 255 / 100), value)
            End Set
        End Property

        <Category("Color")> _
        Public Property Color2() As Color
            Get
                Return Serie.Color2
            End Get
            Set(ByVal value As Color)
                Serie.Color2 = value
                If Not DundasSerie Is Nothing Then DundasSerie.BackSecondaryColor = value
            End Set
        End Property

        <Category("Color")> _
        Public Property BackGradientStyle() As GradientStyle
            Get
                Return Serie.BackGradientStyle
            End Get
            Set(ByVal value As GradientStyle)
                Serie.BackGradientStyle = value
                If Not DundasSerie Is Nothing Then DundasSerie.BackGradientStyle = value
                ' A non-None gradient clears the hatch through BackHatchStyle; that call passes
                ' None, so it does not set the gradient again.
                If value <> GradientStyle.None Then BackHatchStyle = ChartHatchStyle.None
            End Set
        End Property

#End Region

#Region "Apariencia"

        <Category("Apariencia")> _
        Public Property DrawingStyle() As DrawingStyles
            Get
                Return Serie.DrawingStyle
            End Get
            Set(ByVal value As DrawingStyles)
                Serie.DrawingStyle = value
                ' The drawing style reaches the display series as the custom attribute
                ' "DrawingStyle", holding the enum member name as text.
                If Not DundasSerie Is Nothing Then DundasSerie.Item("DrawingStyle") = value.ToString
            End Set
        End Property

#End Region

        <Category("Color")> _
        Public Property BackHatchStyle() As ChartHatchStyle
            Get
                Return Serie.BackHatchStyle
            End Get
            Set(ByVal value As ChartHatchStyle)
                Serie.BackHatchStyle = value
                If Not DundasSerie Is Nothing Then DundasSerie.BackHatchStyle = value
                ' Mirror of BackGradientStyle: a hatch other than None resets the gradient, and
                ' the nested call stops because it passes None.
                If value <> ChartHatchStyle.None Then BackGradientStyle = GradientStyle.None
            End Set
        End Property

        <Category("Bordes")> _
        Public Property ShadowOffset() As Integer
            Get
                Return Serie.ShadowOffset
            End Get
            Set(ByVal value As Integer)
                Serie.ShadowOffset = value
                If Not DundasSerie Is Nothing Then DundasSerie.ShadowOffset = value
            End Set
        End Property

        <Category("Bordes")> _
        Public Property BorderColor() As Color
            Get
                Return Serie.BorderColor
            End Get
            Set(ByVal value As Color)
                Serie.BorderColor = value
                ' Color.Empty is stored in Serie but not sent to the display series, which keeps
                ' its previous border colour.
                If value <> Color.Empty And Not DundasSerie Is Nothing Then DundasSerie.BorderColor = value
            End Set
        End Property

        <Category("Bordes")> _
        Public Property BorderStyle() As ChartDashStyle
            Get
                Return Serie.BorderStyle
            End Get
            Set(ByVal value As ChartDashStyle)
                Serie.BorderStyle = value
                If Not DundasSerie Is Nothing Then DundasSerie.BorderDashStyle = value
            End Set
        End Property

        <Category("Bordes")> _
        Public Property BorderWidth() As Integer
            Get
                Return Serie.BorderWidth
            End Get
            Set(ByVal value As Integer)
                Serie.BorderWidth = value
                If Not DundasSerie Is Nothing Then DundasSerie.BorderWidth = value
            End Set
        End Property

        <Category("Color")> _
        Public Property Palette() As DataVisualization.Charting.ChartColorPalette
            Get
                Return Serie.Palette
            End Get
            Set(ByVal value As DataVisualization.Charting.ChartColorPalette)
                Serie.Palette = value
                If Not DundasSerie Is Nothing Then DundasSerie.Palette = value
            End Set
        End Property

        <Category("Eje")> _
        Public Property XAxisType() As AxisType
            Get
                Return Serie.XAxisType
            End Get
            Set(ByVal value As AxisType)
                Serie.XAxisType = value
                If Not DundasSerie Is Nothing Then DundasSerie.XAxisType = value
            End Set
        End Property

        <Category("Eje")> _
        Public Property YAxisType() As AxisType
            Get
                Return Serie.YAxisType
            End Get
            Set(ByVal value As AxisType)
                Serie.YAxisType = value
                If Not DundasSerie Is Nothing Then DundasSerie.YAxisType = value
            End Set
        End Property

        <Category("Apariencia")> _
        Public Property ChartType() As DataVisualization.Charting.SeriesChartType
            Get
                Return Serie.ChartType
            End Get
            Set(ByVal value As DataVisualization.Charting.SeriesChartType)
                ' Sólo se puede asignar el tipo de gráfico si pertenece al mismo grupo de series que el tipo actual.
                ' Por ejemplo, una serie de barras no puede pasar a HighLowClose, que necesita los valores
                ' de apertura, cierre, máximo y mínimo. En otro caso se aplica el tipo a todo el grupo de series.
                If Serie.Series.TipoGrafico = Serie.Series.ObtenerTipoSerie(value) Then
                    ' Same group: the type is applied first to this series and to its display
                    ' series.
                    Serie.ChartType = value
                    If Not DundasSerie Is Nothing Then DundasSerie.ChartType = value
                    ' Holding Ctrl while choosing limits the change to this series. Otherwise it
                    ' spreads to the other members of Serie.Series that share this series'
                    ' Indicador object.
                    If Not My.Computer.Keyboard.CtrlKeyDown Then
                        For Each a As Serie In Serie.Series
                            ' Sólo se cambia el tipo de gráfico a las series del mismo indicador.
                            If a.Indicador Is Serie.Indicador And a.ChartType <> value And Not a Is Me Then
                                a.ChartType = value
                            End If
                            ' The display series is checked on its own, so a Series still on an
                            ' old type is updated even when its Serie already has the new type; a
                            ' Nothing DundasSerie is skipped.
                            Dim s As System.Windows.Forms.DataVisualization.Charting.Series = CType(a.DundasSerie, System.Windows.Forms.DataVisualization.Charting.Series)
                            If s IsNot Nothing AndAlso a.Indicador Is Serie.Indicador AndAlso s.ChartType <> value Then
                                s.ChartType = value
                            End If
                        Next
                    End If
                Else
                    ' Different group: the collection's AplicaTipoSerie takes over, and neither
                    ' this Serie nor DundasSerie is written here.
                    Serie.Series.AplicaTipoSerie(value)
                End If
            End Set
        End Property

        <Category("Eje")> _
        Public Property XValueIndexed() As Boolean
            Get
                Return Serie.XValueIndexed
            End Get
            Set(ByVal value As Boolean)
                Serie.XValueIndexed = value
                If Not DundasSerie Is Nothing Then DundasSerie.IsXValueIndexed = value
            End Set
        End Property

#Region "Etiqueta"

        <Category("Etiquetas")>
        Public Property Label() As String
            Get
                Return Serie.Label
            End Get
            Set(ByVal value As String)
                Serie.Label = value
                If Not DundasSerie Is Nothing Then DundasSerie.Label = value
            End Set
        End Property

        <Category("Etiquetas")>
        Public Property LegendText() As String
            Get
                Return Serie.LegendText
            End Get
            Set(ByVal value As String)
                Serie.LegendText = value
                If Not DundasSerie Is Nothing Then DundasSerie.LegendText = value
            End Set
        End Property

        <Category("Etiquetas")>
        Public Property ShowLabelAsValue() As Boolean
            Get
                Return Serie.ShowLabelAsValue
            End Get
            Set(ByVal value As Boolean)
                Serie.ShowLabelAsValue = value
                ' Maps to IsValueShownAsLabel, which makes the control show each point's value as
                ' its label.
                If Not DundasSerie Is Nothing Then DundasSerie.IsValueShownAsLabel = value
            End Set
        End Property

        <Category("Etiquetas")> _
        Public Property LabelBackColor() As Color
            Get
                Return Serie.LabelBackColor
            End Get
            Set(ByVal value As Color)
                Serie.LabelBackColor = value
                If Not DundasSerie Is Nothing Then DundasSerie.LabelBackColor = value
            End Set
        End Property

        <Category("Etiquetas")> _
        Public Property LabelFontColor() As Color
            Get
                Return Serie.LabelFontColor

            End Get
            Set(ByVal value As Color)
                Serie.LabelFontColor = value
                If Not DundasSerie Is Nothing Then DundasSerie.LabelForeColor = value
            End Set
        End Property

        <Category("Etiquetas")> _
        Public Property LabelFont() As Font
            Get
                Return Serie.LabelFont
            End Get
            Set(ByVal value As Font)
                Serie.LabelFont = value
                If Not DundasSerie Is Nothing Then DundasSerie.Font = value
            End Set
        End Property

#End Region

#Region "Marcador"

        <Category("Marcador")> _
        Public Property MarkerColor() As Color
            Get
                Return Serie.MarkerColor
            End Get
            Set(ByVal value As Color)
                Serie.MarkerColor = value
                ' Same Color.Empty rule as BorderColor: an empty marker colour is stored in Serie
                ' only.
                If value <> Color.Empty And Not DundasSerie Is Nothing Then DundasSerie.MarkerColor = value
            End Set
        End Property

        <Category("Marcador")> _
        Public Property MarkerBorderColor() As Color
            Get
                Return Serie.MarkerBorderColor
            End Get
            Set(ByVal value As Color)
                Serie.MarkerBorderColor = value
                ' Same Color.Empty rule as BorderColor, for the marker outline.
                If value <> Color.Empty And Not DundasSerie Is Nothing Then DundasSerie.MarkerBorderColor = value
            End Set
        End Property

        <Category("Marcador")> _
        Public Property MarkerSize() As Integer
            Get
                Return Serie.MarkerSize
            End Get
            Set(ByVal value As Integer)
                Serie.MarkerSize = value
                If Not DundasSerie Is Nothing Then DundasSerie.MarkerSize = value
            End Set
        End Property

        <Category("Marcador")>
        Public Property MarkerStep() As Integer
            Get
                Return Serie.MarkerStep
            End Get
            Set(ByVal value As Integer)
                Serie.MarkerStep = value
                If Not DundasSerie Is Nothing Then DundasSerie.MarkerStep = value
            End Set
        End Property

        <Category("Marcador")>
        Public Property MarkerStyle() As MarkerStyle
            Get
                Return Serie.MarkerStyle
            End Get
            Set(ByVal value As MarkerStyle)
                Serie.MarkerStyle = value
                If Not DundasSerie Is Nothing Then DundasSerie.MarkerStyle = value
            End Set
        End Property

#End Region

    End Class

#End Region

#Region "Web"

    ''' <summary>
    ''' Web page panel settings, whose address lives in the "url" entry of Propiedades.
    ''' </summary>
    Friend Class PropiedadesWeb
        Inherits PropiedadesPanelBase

        Public Const PaginaPredeterminada As String = "http://www.google.com"

#Region "Tipo de Presentación"

        ''' <summary>
        ''' Reports TiposPresentacion.Web; the Arbol and Formulario classes below do the same with
        ''' their own values.
        ''' </summary>
        Public Overloads Overrides Function TipoPresentacion() As TiposPresentacion
            Return TiposPresentacion.Web
        End Function

#End Region

#Region "New"

        Public Sub New(ByVal p As Propiedades)
            MyBase.New(p)
            ' Si no hay valor para la URL se pone la página predeterminada, así
            ' por lo menos, cuando se genere el informe hay algo en el navegador
            If URL = String.Empty Then URL = PaginaPredeterminada
        End Sub

#End Region

#Region "Páginas web"

        <Category("Página web")> _
        Public Property URL() As String
            Get
                ' Reads the "url" entry by key on each call; this class caches nothing.
                Return Propiedades("url").Valor
            End Get
            Set(ByVal value As String)
                ' Si no se asigna ninguna dirección se usa la página predeterminada
                If value Is Nothing Then value = PaginaPredeterminada
                ' An empty string is stored as given, since only Nothing is replaced here; the
                ' constructor covers an empty URL when the panel is built.
                Propiedades("url").Valor = value
            End Set
        End Property

#End Region

    End Class

#End Region

#Region "Arbol"

    ''' <summary>
    ''' Tree panel settings whose Font, BackColor and ForeColor live in same-named entries of
    ''' Propiedades.
    ''' </summary>
    Friend Class PropiedadesArbol
        Inherits PropiedadesPanelBase

#Region "Tipo de Presentación"

        Public Overloads Overrides Function TipoPresentacion() As TiposPresentacion
            Return TiposPresentacion.Arbol
        End Function

#End Region

#Region "New"

        Public Sub New(ByVal p As Propiedades)
            MyBase.New(p)
        End Sub

#End Region

#Region "Overrides"

        Public Overrides Sub VincularA(ByVal c As Object)
            If c Is Nothing Then Throw New ArgumentNullException("c")
            ' c must be a Windows Forms Control. Nothing raises ArgumentNullException and any
            ' other type makes CType throw InvalidCastException; the control and Me are then
            ' passed to VincularPropiedadesHomonimas.
            Comun.UIHelpers.VincularPropiedadesHomonimas(CType(c, Windows.Forms.Control), Me)
        End Sub

#End Region


#Region "Apariencia"

        <Category("Apariencia")>
        Public Property Font() As Font
            Get
                ' The names Font, BackColor and ForeColor match Control properties of the same
                ' name, the type that VincularA passes to the helper with this object.
                Return Propiedades("Font").Font
            End Get
            Set(ByVal value As Font)
                Propiedades("Font").Font = value
            End Set
        End Property

        <Category("Apariencia")>
        Public Property BackColor() As Color
            Get
                Return Propiedades("BackColor").Color
            End Get
            Set(ByVal value As Color)
                Propiedades("BackColor").Color = value
            End Set
        End Property

        <Category("Apariencia")>
        Public Property ForeColor() As Color
            Get
                Return Propiedades("ForeColor").Color
            End Get
            Set(ByVal value As Color)
                Propiedades("ForeColor").Color = value
            End Set
        End Property

#End Region

    End Class

#End Region

#Region "Formularios"

    ''' <summary>
    ''' Form panels add only their presentation type to PropiedadesPanelBase.
    ''' </summary>
    Friend Class PropiedadesForm
        Inherits PropiedadesPanelBase

#Region "Tipo de presentación"

        Public Overloads Overrides Function TipoPresentacion() As TiposPresentacion
            Return TiposPresentacion.Formulario
        End Function

#End Region

#Region "New"

        Public Sub New(ByVal p As Propiedades)
            MyBase.New(p)
        End Sub

#End Region

    End Class

#End Region


End Namespace
