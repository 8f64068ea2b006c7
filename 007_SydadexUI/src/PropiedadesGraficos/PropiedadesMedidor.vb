' Presents the settings of a gauge as typed properties over a property set keyed by name, so they
' can be edited one by one and matched by name against a gauge control. Every property reads and
' writes the Propiedades entry whose key is exactly its own name, through the typed accessor
' TipoDato, Entero, Color or Bool. Enum-typed values are cast back from the stored slot when read.
' The class holds no fields of its own. All state lives in the property set passed to the
' constructor and forwarded to PropiedadesPanelBase. AplicarPredeterminado and VincularA both pass
' this object to UIHelpers routines whose names refer to same-named properties, so renaming a
' property here changes what they can pair it with.
Imports Sydadex.UI.Controles
Imports Sydadex.UI.Comun
Imports Dundas.Gauges.WinControl

Namespace PropiedadesGraficos
''' <summary>
''' Adds the gauge-specific settings to PropiedadesPanelBase. The Category attributes group them in
''' a property grid under the headings Medidor, Fondo, Borde, Escala, Marcador, Centro, Rango 1 to 3
''' and Indicador numérico; the attributes affect only that grouping, not storage.
''' </summary>
Class PropiedadesMedidor
    Inherits PropiedadesPanelBase

    ''' <summary>
    ''' Marks this settings object as the Medidor presentation type. The result is a constant and
    ''' does not depend on any stored property.
    ''' </summary>
    Public Overrides Function TipoPresentacion() As BI.Aplicaciones.TiposPresentacion
        Return BI.Aplicaciones.TiposPresentacion.Medidor
    End Function

    ''' <summary>
    ''' No check is made on p here; it goes to the base constructor unchanged, and every accessor
    ''' below then indexes it through Propiedades.
    ''' </summary>
    Public Sub New(ByVal p As BI.Recursos.Propiedades)
        MyBase.New(p)
    End Sub

    ''' <summary>
    ''' Builds a BingoGauge that exists only for this call and passes it, together with this object,
    ''' to CopiaPropiedadesHomonimas. This object is the first argument and the gauge the second.
    ''' The gauge is disposed when the Using block ends, so nothing may keep a reference to it
    ''' afterwards.
    ''' </summary>
    Public Sub AplicarPredeterminado()

        ' Using disposes the gauge even if the helper throws partway through.
        Using medidor As New BingoGauge

            UIHelpers.CopiaPropiedadesHomonimas(Me, medidor)

        End Using

    End Sub

#Region " BingoGauge "

    ''' <summary>
    ''' TipoMedidor is Friend, so unlike the Public settings it can be reached only from inside this
    ''' assembly. It is the only property in the BingoGauge region and is stored through TipoDato
    ''' with a cast to TiposMedidor.
    ''' </summary>
    <ComponentModel.Category("Medidor")> _
    Friend Property TipoMedidor() As TiposMedidor
        Get
            ' If TipoDato holds a number with no matching TiposMedidor member, the cast still
            ' succeeds and returns an undefined enum value rather than raising an error.
            Return CType(Propiedades("TipoMedidor").TipoDato, TiposMedidor)
        End Get
        Set(ByVal value As TiposMedidor)
            Propiedades("TipoMedidor").TipoDato = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Frame enum settings go through TipoDato with a cast. The gradient and hatch styles for the
    ''' scale, pointer, cap, ranges and indicator go through Entero instead, so the two groups are
    ''' not interchangeable.
    ''' </summary>
    <ComponentModel.Category("Fondo")> _
    Public Property BackFrameShape() As BackFrameShape
        Get
            Return CType(Propiedades("BackFrameShape").TipoDato, BackFrameShape)
        End Get
        Set(ByVal value As BackFrameShape)
            Propiedades("BackFrameShape").TipoDato = value
        End Set
    End Property

    ''' <summary>
    ''' Frame style, stored through TipoDato like the frame shape. The key is the property name, as
    ''' it is for every setting here.
    ''' </summary>
    <ComponentModel.Category("Fondo")> _
    Public Property BackFrameStyle() As BackFrameStyle
        Get
            Return CType(Propiedades("BackFrameStyle").TipoDato, BackFrameStyle)
        End Get
        Set(ByVal value As BackFrameStyle)
            Propiedades("BackFrameStyle").TipoDato = value
        End Set
    End Property

    ''' <summary>
    ''' Colors need no cast because the Color accessor already returns Drawing.Color. The two frame
    ''' colors sit under separate keys and are set independently.
    ''' </summary>
    <ComponentModel.Category("Fondo")> _
    Public Property BackFrameColor1() As Drawing.Color
        Get
            Return Propiedades("BackFrameColor1").Color
        End Get
        Set(ByVal value As Drawing.Color)
            Propiedades("BackFrameColor1").Color = value
        End Set
    End Property


    ''' <summary>
    ''' Second frame color; nothing here ties it to BackFrameColor1 or to the frame gradient type.
    ''' </summary>
    <ComponentModel.Category("Fondo")> _
    Public Property BackFrameColor2() As Drawing.Color
        Get
            Return Propiedades("BackFrameColor2").Color
        End Get
        Set(ByVal value As Drawing.Color)
            Propiedades("BackFrameColor2").Color = value
        End Set
    End Property


    ''' <summary>
    ''' The frame gradient uses the same GradientType enum as the scale, pointer, cap and indicator
    ''' gradients further down.
    ''' </summary>
    <ComponentModel.Category("Fondo")> _
    Public Property BackFrameGradientType() As GradientType
        Get
            Return CType(Propiedades("BackFrameGradientType").TipoDato, GradientType)
        End Get
        Set(ByVal value As GradientType)
            Propiedades("BackFrameGradientType").TipoDato = value
        End Set
    End Property

    ''' <summary>
    ''' Frame hatch style, cast from TipoDato to GaugeHatchStyle on read.
    ''' </summary>
    <ComponentModel.Category("Fondo")> _
    Public Property BackFrameHatchStyle() As GaugeHatchStyle
        Get
            Return CType(Propiedades("BackFrameHatchStyle").TipoDato, GaugeHatchStyle)
        End Get
        Set(ByVal value As GaugeHatchStyle)
            Propiedades("BackFrameHatchStyle").TipoDato = value
        End Set
    End Property


    ''' <summary>
    ''' The key is "GlassStyle", after the property name, even though the value is of type
    ''' GlassEffect.
    ''' </summary>
    <ComponentModel.Category("Fondo")> _
    Public Property GlassStyle() As GlassEffect
        Get
            Return CType(Propiedades("GlassStyle").TipoDato, GlassEffect)
        End Get
        Set(ByVal value As GlassEffect)
            Propiedades("GlassStyle").TipoDato = value
        End Set
    End Property

    ''' <summary>
    ''' Plain integer through Entero with no range check, so zero and negative widths are stored as
    ''' given.
    ''' </summary>
    <ComponentModel.Category("Fondo")> _
    Public Property BackFrameWidth() As Integer
        Get
            Return Propiedades("BackFrameWidth").Entero
        End Get
        Set(ByVal value As Integer)
            Propiedades("BackFrameWidth").Entero = value
        End Set
    End Property

    ''' <summary>
    ''' Background color of the gauge, grouped with the frame settings under Fondo.
    ''' </summary>
    <ComponentModel.Category("Fondo")> _
    Public Property BackColor() As Drawing.Color
        Get
            Return Propiedades("BackColor").Color
        End Get
        Set(ByVal value As Drawing.Color)
            Propiedades("BackColor").Color = value
        End Set
    End Property

    ''' <summary>
    ''' Border settings share the Borde category with the shadow offset below.
    ''' </summary>
    <ComponentModel.Category("Borde")> _
    Public Property BorderColor() As Drawing.Color
        Get
            Return Propiedades("BorderColor").Color
        End Get
        Set(ByVal value As Drawing.Color)
            Propiedades("BorderColor").Color = value
        End Set
    End Property

    ''' <summary>
    ''' GaugeDashStyle is the same enum that PointerBorderStyle uses for the pointer outline.
    ''' </summary>
    <ComponentModel.Category("Borde")> _
    Public Property BorderStyle() As GaugeDashStyle
        Get
            Return CType(Propiedades("BorderStyle").TipoDato, GaugeDashStyle)
        End Get
        Set(ByVal value As GaugeDashStyle)
            Propiedades("BorderStyle").TipoDato = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as given; unlike PointerCapWidth, no bounds are applied.
    ''' </summary>
    <ComponentModel.Category("Borde")> _
    Public Property BorderWidth() As Integer
        Get
            Return Propiedades("BorderWidth").Entero
        End Get
        Set(ByVal value As Integer)
            Propiedades("BorderWidth").Entero = value
        End Set
    End Property

    ' Sombra

    <ComponentModel.Category("Borde")> _
    Public Property ShadowOffset() As Integer
        Get
            ' ShadowOffset follows the shadow marker but carries the Borde category, so the grid
            ' lists it with the border settings.
            Return Propiedades("ShadowOffset").Entero
        End Get
        Set(ByVal value As Integer)
            Propiedades("ShadowOffset").Entero = value
        End Set
    End Property

    ''' <summary>
    ''' Multiplier is stored as any Integer, zero included, with no validation in this class.
    ''' </summary>
    <ComponentModel.Category("Escala")> _
    Public Property Multiplier() As Integer
        Get
            Return Propiedades("Multiplier").Entero
        End Get
        Set(ByVal value As Integer)
            Propiedades("Multiplier").Entero = value
        End Set
    End Property

    ''' <summary>
    ''' ScaleMax and ScaleMin are independent entries, and neither setter compares against the
    ''' other. A minimum of 100 with a maximum of 50 is stored as given.
    ''' </summary>
    <ComponentModel.Category("Escala")> _
    Public Property ScaleMax() As Integer
        Get
            Return Propiedades("ScaleMax").Entero
        End Get
        Set(ByVal value As Integer)
            Propiedades("ScaleMax").Entero = value
        End Set
    End Property

    ''' <summary>
    ''' Lower end of the scale; see ScaleMax for how the two relate.
    ''' </summary>
    <ComponentModel.Category("Escala")> _
    Public Property ScaleMin() As Integer
        Get
            Return Propiedades("ScaleMin").Entero
        End Get
        Set(ByVal value As Integer)
            Propiedades("ScaleMin").Entero = value
        End Set
    End Property

    ''' <summary>
    ''' StartAngle, Angle, Radius, ScaleWidth and PointerBorderWidth are Integer properties stored
    ''' through TipoDato rather than Entero. They are returned without an explicit cast, so whatever
    ''' TipoDato holds is converted implicitly to Integer on read.
    ''' </summary>
    <ComponentModel.Category("Escala")> _
    Public Property StartAngle() As Integer
        Get
            Return Propiedades("StartAngle").TipoDato
        End Get
        Set(ByVal value As Integer)
            Propiedades("StartAngle").TipoDato = value
        End Set
    End Property

    ''' <summary>
    ''' Angle is stored through TipoDato, like StartAngle above.
    ''' </summary>
    <ComponentModel.Category("Escala")> _
    Public Property Angle() As Integer
        Get
            Return Propiedades("Angle").TipoDato
        End Get
        Set(ByVal value As Integer)
            Propiedades("Angle").TipoDato = value
        End Set
    End Property

    ''' <summary>
    ''' Radius follows the same TipoDato pattern as StartAngle.
    ''' </summary>
    <ComponentModel.Category("Escala")> _
    Public Property Radius() As Integer
        Get
            Return Propiedades("Radius").TipoDato
        End Get
        Set(ByVal value As Integer)
            Propiedades("Radius").TipoDato = value
        End Set
    End Property

    ''' <summary>
    ''' ScaleWidth goes through TipoDato, while BorderWidth and PointerWidth go through Entero.
    ''' </summary>
    <ComponentModel.Category("Escala")> _
    Public Property ScaleWidth() As Integer
        Get
            Return Propiedades("ScaleWidth").TipoDato
        End Get
        Set(ByVal value As Integer)
            Propiedades("ScaleWidth").TipoDato = value
        End Set
    End Property

    ''' <summary>
    ''' First scale color, under its own key.
    ''' </summary>
    <ComponentModel.Category("Escala")> _
    Public Property ScaleColor1() As Drawing.Color
        Get
            Return Propiedades("ScaleColor1").Color
        End Get
        Set(ByVal value As Drawing.Color)
            Propiedades("ScaleColor1").Color = value
        End Set
    End Property

    ''' <summary>
    ''' Second scale color, set independently of the first.
    ''' </summary>
    <ComponentModel.Category("Escala")> _
    Public Property ScaleColor2() As Drawing.Color
        Get
            Return Propiedades("ScaleColor2").Color
        End Get
        Set(ByVal value As Drawing.Color)
            Propiedades("ScaleColor2").Color = value
        End Set
    End Property

    ''' <summary>
    ''' On read, the stored integer is cast back to GradientType. Storing 99, for example, returns
    ''' GradientType value 99 even if no member has that number, and no error is raised.
    ''' </summary>
    <ComponentModel.Category("Escala")> _
    Public Property ScaleGradientType() As GradientType
        Get
            Return CType(Propiedades("ScaleGradientType").Entero, GradientType)
        End Get
        Set(ByVal value As GradientType)
            Propiedades("ScaleGradientType").Entero = value
        End Set
    End Property

    ''' <summary>
    ''' Same integer-to-enum round trip as the scale gradient, here into GaugeHatchStyle.
    ''' </summary>
    <ComponentModel.Category("Escala")> _
    Public Property ScaleHatchStyle() As GaugeHatchStyle
        Get
            Return CType(Propiedades("ScaleHatchStyle").Entero, GaugeHatchStyle)
        End Get
        Set(ByVal value As GaugeHatchStyle)
            Propiedades("ScaleHatchStyle").Entero = value
        End Set
    End Property

    ''' <summary>
    ''' CircularPointerType and LinearPointerType are separate keys. Setting one never clears or
    ''' changes the other, so both keep values at all times.
    ''' </summary>
    <ComponentModel.Category("Marcador")> _
    Public Property CircularPointerType() As CircularPointerType
        Get
            Return CType(Propiedades("CircularPointerType").TipoDato, CircularPointerType)
        End Get
        Set(ByVal value As CircularPointerType)
            Propiedades("CircularPointerType").TipoDato = value
        End Set
    End Property

    ''' <summary>
    ''' Linear pointer shape, kept alongside the circular one.
    ''' </summary>
    <ComponentModel.Category("Marcador")> _
    Public Property LinearPointerType() As LinearPointerType
        Get
            Return CType(Propiedades("LinearPointerType").TipoDato, LinearPointerType)
        End Get
        Set(ByVal value As LinearPointerType)
            Propiedades("LinearPointerType").TipoDato = value
        End Set
    End Property

    ''' <summary>
    ''' NeedleStyle is stored through TipoDato with a cast, like the other pointer shape enums.
    ''' </summary>
    <ComponentModel.Category("Marcador")> _
    Public Property NeedleStyle() As NeedleStyle
        Get
            Return CType(Propiedades("NeedleStyle").TipoDato, NeedleStyle)
        End Get
        Set(ByVal value As NeedleStyle)
            Propiedades("NeedleStyle").TipoDato = value
        End Set
    End Property

    ''' <summary>
    ''' MarkerStyle is stored in its own entry, independent of the pointer types above.
    ''' </summary>
    <ComponentModel.Category("Marcador")> _
    Public Property MarkerStyle() As MarkerStyle
        Get
            Return CType(Propiedades("MarkerStyle").TipoDato, MarkerStyle)
        End Get
        Set(ByVal value As MarkerStyle)
            Propiedades("MarkerStyle").TipoDato = value
        End Set
    End Property

    ''' <summary>
    ''' PointerWidth goes through Entero, while PointerBorderWidth just below goes through TipoDato,
    ''' although both are Integer.
    ''' </summary>
    <ComponentModel.Category("Marcador")> _
    Public Property PointerWidth() As Integer
        Get
            Return Propiedades("PointerWidth").Entero
        End Get
        Set(ByVal value As Integer)
            Propiedades("PointerWidth").Entero = value
        End Set
    End Property

    ''' <summary>
    ''' Read without an explicit cast; see StartAngle for the same pattern.
    ''' </summary>
    <ComponentModel.Category("Marcador")> _
    Public Property PointerBorderWidth() As Integer
        Get
            Return Propiedades("PointerBorderWidth").TipoDato
        End Get
        Set(ByVal value As Integer)
            Propiedades("PointerBorderWidth").TipoDato = value
        End Set
    End Property

    ''' <summary>
    ''' Thermometer color is stored separately from PointerColor1 and PointerColor2.
    ''' </summary>
    <ComponentModel.Category("Marcador")> _
    Public Property ThermometerColor() As Drawing.Color
        Get
            Return Propiedades("ThermometerColor").Color
        End Get
        Set(ByVal value As Drawing.Color)
            Propiedades("ThermometerColor").Color = value
        End Set
    End Property

    ''' <summary>
    ''' Bulb size is a plain integer with no bounds check.
    ''' </summary>
    <ComponentModel.Category("Marcador")> _
    Public Property ThermometerBulbSize() As Integer
        Get
            Return Propiedades("ThermometerBulbSize").Entero
        End Get
        Set(ByVal value As Integer)
            Propiedades("ThermometerBulbSize").Entero = value
        End Set
    End Property

    ''' <summary>
    ''' Outline color of the pointer.
    ''' </summary>
    <ComponentModel.Category("Marcador")> _
    Public Property PointerBorderColor() As Drawing.Color
        Get
            Return Propiedades("PointerBorderColor").Color
        End Get
        Set(ByVal value As Drawing.Color)
            Propiedades("PointerBorderColor").Color = value
        End Set
    End Property

    ''' <summary>
    ''' Outline dash style of the pointer, using the same enum as BorderStyle.
    ''' </summary>
    <ComponentModel.Category("Marcador")> _
    Public Property PointerBorderStyle() As GaugeDashStyle
        Get
            Return CType(Propiedades("PointerBorderStyle").TipoDato, GaugeDashStyle)
        End Get
        Set(ByVal value As GaugeDashStyle)
            Propiedades("PointerBorderStyle").TipoDato = value
        End Set
    End Property

    ''' <summary>
    ''' First pointer fill color.
    ''' </summary>
    <ComponentModel.Category("Marcador")> _
    Public Property PointerColor1() As Drawing.Color
        Get
            Return Propiedades("PointerColor1").Color
        End Get
        Set(ByVal value As Drawing.Color)
            Propiedades("PointerColor1").Color = value
        End Set
    End Property

    ''' <summary>
    ''' Second pointer fill color, set independently of the first.
    ''' </summary>
    <ComponentModel.Category("Marcador")> _
    Public Property PointerColor2() As Drawing.Color
        Get
            Return Propiedades("PointerColor2").Color
        End Get
        Set(ByVal value As Drawing.Color)
            Propiedades("PointerColor2").Color = value
        End Set
    End Property

    ''' <summary>
    ''' Pointer gradient, stored as an integer through Entero and cast back to GradientType on read.
    ''' </summary>
    <ComponentModel.Category("Marcador")> _
    Public Property PointerGradientType() As GradientType
        Get
            Return CType(Propiedades("PointerGradientType").Entero, GradientType)
        End Get
        Set(ByVal value As GradientType)
            Propiedades("PointerGradientType").Entero = value
        End Set
    End Property

    ''' <summary>
    ''' Pointer hatch, stored the same way as the pointer gradient.
    ''' </summary>
    <ComponentModel.Category("Marcador")> _
    Public Property PointerHatchStyle() As GaugeHatchStyle
        Get
            Return CType(Propiedades("PointerHatchStyle").Entero, GaugeHatchStyle)
        End Get
        Set(ByVal value As GaugeHatchStyle)
            Propiedades("PointerHatchStyle").Entero = value
        End Set
    End Property

    ''' <summary>
    ''' Visibility is its own entry. The cap colors, gradient, hatch and width keep their stored
    ''' values while the cap is hidden.
    ''' </summary>
    <ComponentModel.Category("Centro")> _
    Public Property PointerCapVisible() As Boolean
        Get
            Return Propiedades("PointerCapVisible").Bool
        End Get
        Set(ByVal value As Boolean)
            Propiedades("PointerCapVisible").Bool = value
        End Set
    End Property


    ''' <summary>
    ''' First cap color.
    ''' </summary>
    <ComponentModel.Category("Centro")> _
    Public Property PointerCapColor1() As Drawing.Color
        Get
            Return Propiedades("PointerCapColor1").Color
        End Get
        Set(ByVal value As Drawing.Color)
            Propiedades("PointerCapColor1").Color = value
        End Set
    End Property

    ''' <summary>
    ''' Second cap color.
    ''' </summary>
    <ComponentModel.Category("Centro")> _
    Public Property PointerCapColor2() As Drawing.Color
        Get
            Return Propiedades("PointerCapColor2").Color
        End Get
        Set(ByVal value As Drawing.Color)
            Propiedades("PointerCapColor2").Color = value
        End Set
    End Property

    ''' <summary>
    ''' Cap gradient, stored through Entero and cast back to GradientType.
    ''' </summary>
    <ComponentModel.Category("Centro")> _
    Public Property PointerCapGradientType() As GradientType
        Get
            Return CType(Propiedades("PointerCapGradientType").Entero, GradientType)
        End Get
        Set(ByVal value As GradientType)
            Propiedades("PointerCapGradientType").Entero = value
        End Set
    End Property

    ''' <summary>
    ''' Cap hatch, stored through Entero and cast back to GaugeHatchStyle.
    ''' </summary>
    <ComponentModel.Category("Centro")> _
    Public Property PointerCapHatchStyle() As GaugeHatchStyle
        Get
            Return CType(Propiedades("PointerCapHatchStyle").Entero, GaugeHatchStyle)
        End Get
        Set(ByVal value As GaugeHatchStyle)
            Propiedades("PointerCapHatchStyle").Entero = value
        End Set
    End Property

    ''' <summary>
    ''' PointerCapWidth is the only setting in this class whose setter filters its input.
    ''' </summary>
    <ComponentModel.Category("Centro")> _
    Public Property PointerCapWidth() As Integer
        Get
            Return Propiedades("PointerCapWidth").Entero
        End Get
        Set(ByVal value As Integer)
            ' Only values from 1 to 999 are stored. Anything else is dropped without an error and
            ' the previous width stays. For example, 250 is stored, while 0, -5 and 1000 leave the
            ' old value in place. And does not short-circuit, so both comparisons always run.
            If value > 0 And value < 1000 Then _
                Propiedades("PointerCapWidth").Entero = value
        End Set
    End Property


    ''' <summary>
    ''' Each range has twelve settings. Ranges 2 and 3 repeat this layout exactly, with keys that
    ''' differ only in the digit, so a change to one range's set usually needs the same change in
    ''' the other two.
    ''' </summary>
    <ComponentModel.Category("Rango 1")> _
    Public Property Range1Visible() As Boolean
        Get
            Return Propiedades("Range1Visible").Bool
        End Get
        Set(ByVal value As Boolean)
            Propiedades("Range1Visible").Bool = value
        End Set
    End Property

    ''' <summary>
    ''' Placement is stored through TipoDato with a cast, unlike the range gradient and hatch, which
    ''' use Entero.
    ''' </summary>
    <ComponentModel.Category("Rango 1")> _
    Public Property Range1Placement() As Placement
        Get
            Return CType(Propiedades("Range1Placement").TipoDato, Placement)
        End Get
        Set(ByVal value As Placement)
            Propiedades("Range1Placement").TipoDato = value
        End Set
    End Property

    ''' <summary>
    ''' Offset from the scale, stored as any Integer without bounds.
    ''' </summary>
    <ComponentModel.Category("Rango 1")> _
    Public Property Range1DistanceFromScale() As Integer
        Get
            Return Propiedades("Range1DistanceFromScale").Entero
        End Get
        Set(ByVal value As Integer)
            Propiedades("Range1DistanceFromScale").Entero = value
        End Set
    End Property

    ''' <summary>
    ''' Start and end values are not checked against each other or against ScaleMin and ScaleMax. A
    ''' start of 80 with an end of 20 is stored as given.
    ''' </summary>
    <ComponentModel.Category("Rango 1")> _
    Public Property Range1StartValue() As Integer
        Get
            Return Propiedades("Range1StartValue").Entero
        End Get
        Set(ByVal value As Integer)
            Propiedades("Range1StartValue").Entero = value
        End Set
    End Property

    ''' <summary>
    ''' Width at the start of the range, independent of the width at its end.
    ''' </summary>
    <ComponentModel.Category("Rango 1")> _
    Public Property Range1StartWidth() As Integer
        Get
            Return Propiedades("Range1StartWidth").Entero
        End Get
        Set(ByVal value As Integer)
            Propiedades("Range1StartWidth").Entero = value
        End Set
    End Property

    ''' <summary>
    ''' Upper value of range 1; see Range1StartValue.
    ''' </summary>
    <ComponentModel.Category("Rango 1")> _
    Public Property Range1EndValue() As Integer
        Get
            Return Propiedades("Range1EndValue").Entero
        End Get
        Set(ByVal value As Integer)
            Propiedades("Range1EndValue").Entero = value
        End Set
    End Property

    ''' <summary>
    ''' Width at the end of the range.
    ''' </summary>
    <ComponentModel.Category("Rango 1")> _
    Public Property Range1EndWidth() As Integer
        Get
            Return Propiedades("Range1EndWidth").Entero
        End Get
        Set(ByVal value As Integer)
            Propiedades("Range1EndWidth").Entero = value
        End Set
    End Property

    ''' <summary>
    ''' First fill color of range 1.
    ''' </summary>
    <ComponentModel.Category("Rango 1")> _
    Public Property Range1Color1() As Drawing.Color
        Get
            Return Propiedades("Range1Color1").Color
        End Get
        Set(ByVal value As Drawing.Color)
            Propiedades("Range1Color1").Color = value
        End Set
    End Property

    ''' <summary>
    ''' Second fill color of range 1.
    ''' </summary>
    <ComponentModel.Category("Rango 1")> _
    Public Property Range1Color2() As Drawing.Color
        Get
            Return Propiedades("Range1Color2").Color
        End Get
        Set(ByVal value As Drawing.Color)
            Propiedades("Range1Color2").Color = value
        End Set
    End Property

    ''' <summary>
    ''' Ranges use RangeGradientType instead of GradientType, stored as an integer and cast back on
    ''' read.
    ''' </summary>
    <ComponentModel.Category("Rango 1")> _
    Public Property Range1GradientType() As RangeGradientType
        Get
            Return CType(Propiedades("Range1GradientType").Entero, RangeGradientType)
        End Get
        Set(ByVal value As RangeGradientType)
            Propiedades("Range1GradientType").Entero = value
        End Set
    End Property

    ''' <summary>
    ''' Hatch for range 1, stored through Entero.
    ''' </summary>
    <ComponentModel.Category("Rango 1")> _
    Public Property Range1HatchStyle() As GaugeHatchStyle
        Get
            Return CType(Propiedades("Range1HatchStyle").Entero, GaugeHatchStyle)
        End Get
        Set(ByVal value As GaugeHatchStyle)
            Propiedades("Range1HatchStyle").Entero = value
        End Set
    End Property

    ''' <summary>
    ''' Outline color of range 1.
    ''' </summary>
    <ComponentModel.Category("Rango 1")> _
    Public Property Range1BorderColor() As Drawing.Color
        Get
            Return Propiedades("Range1BorderColor").Color
        End Get
        Set(ByVal value As Drawing.Color)
            Propiedades("Range1BorderColor").Color = value
        End Set
    End Property

    ''' <summary>
    ''' Range 2 mirrors range 1 setting for setting, under keys that begin with Range2.
    ''' </summary>
    <ComponentModel.Category("Rango 2")> _
    Public Property Range2Visible() As Boolean
        Get
            Return Propiedades("Range2Visible").Bool
        End Get
        Set(ByVal value As Boolean)
            Propiedades("Range2Visible").Bool = value
        End Set
    End Property

    ''' <summary>
    ''' Placement of range 2, stored through TipoDato.
    ''' </summary>
    <ComponentModel.Category("Rango 2")> _
    Public Property Range2Placement() As Placement
        Get
            Return CType(Propiedades("Range2Placement").TipoDato, Placement)
        End Get
        Set(ByVal value As Placement)
            Propiedades("Range2Placement").TipoDato = value
        End Set
    End Property

    ''' <summary>
    ''' Offset of range 2 from the scale.
    ''' </summary>
    <ComponentModel.Category("Rango 2")> _
    Public Property Range2DistanceFromScale() As Integer
        Get
            Return Propiedades("Range2DistanceFromScale").Entero
        End Get
        Set(ByVal value As Integer)
            Propiedades("Range2DistanceFromScale").Entero = value
        End Set
    End Property

    ''' <summary>
    ''' Not compared against Range2EndValue or the scale limits.
    ''' </summary>
    <ComponentModel.Category("Rango 2")> _
    Public Property Range2StartValue() As Integer
        Get
            Return Propiedades("Range2StartValue").Entero
        End Get
        Set(ByVal value As Integer)
            Propiedades("Range2StartValue").Entero = value
        End Set
    End Property

    ''' <summary>
    ''' Start width of range 2.
    ''' </summary>
    <ComponentModel.Category("Rango 2")> _
    Public Property Range2StartWidth() As Integer
        Get
            Return Propiedades("Range2StartWidth").Entero
        End Get
        Set(ByVal value As Integer)
            Propiedades("Range2StartWidth").Entero = value
        End Set
    End Property

    ''' <summary>
    ''' End value of range 2.
    ''' </summary>
    <ComponentModel.Category("Rango 2")> _
    Public Property Range2EndValue() As Integer
        Get
            Return Propiedades("Range2EndValue").Entero
        End Get
        Set(ByVal value As Integer)
            Propiedades("Range2EndValue").Entero = value
        End Set
    End Property

    ''' <summary>
    ''' End width of range 2.
    ''' </summary>
    <ComponentModel.Category("Rango 2")> _
    Public Property Range2EndWidth() As Integer
        Get
            Return Propiedades("Range2EndWidth").Entero
        End Get
        Set(ByVal value As Integer)
            Propiedades("Range2EndWidth").Entero = value
        End Set
    End Property

    ''' <summary>
    ''' First color of range 2.
    ''' </summary>
    <ComponentModel.Category("Rango 2")> _
    Public Property Range2Color1() As Drawing.Color
        Get
            Return Propiedades("Range2Color1").Color
        End Get
        Set(ByVal value As Drawing.Color)
            Propiedades("Range2Color1").Color = value
        End Set
    End Property

    ''' <summary>
    ''' Second color of range 2.
    ''' </summary>
    <ComponentModel.Category("Rango 2")> _
    Public Property Range2Color2() As Drawing.Color
        Get
            Return Propiedades("Range2Color2").Color
        End Get
        Set(ByVal value As Drawing.Color)
            Propiedades("Range2Color2").Color = value
        End Set
    End Property

    ''' <summary>
    ''' RangeGradientType round trip through Entero, as for range 1.
    ''' </summary>
    <ComponentModel.Category("Rango 2")> _
    Public Property Range2GradientType() As RangeGradientType
        Get
            Return CType(Propiedades("Range2GradientType").Entero, RangeGradientType)
        End Get
        Set(ByVal value As RangeGradientType)
            Propiedades("Range2GradientType").Entero = value
        End Set
    End Property

    ''' <summary>
    ''' Hatch for range 2.
    ''' </summary>
    <ComponentModel.Category("Rango 2")> _
    Public Property Range2HatchStyle() As GaugeHatchStyle
        Get
            Return CType(Propiedades("Range2HatchStyle").Entero, GaugeHatchStyle)
        End Get
        Set(ByVal value As GaugeHatchStyle)
            Propiedades("Range2HatchStyle").Entero = value
        End Set
    End Property

    ''' <summary>
    ''' Outline color of range 2.
    ''' </summary>
    <ComponentModel.Category("Rango 2")> _
    Public Property Range2BorderColor() As Drawing.Color
        Get
            Return Propiedades("Range2BorderColor").Color
        End Get
        Set(ByVal value As Drawing.Color)
            Propiedades("Range2BorderColor").Color = value
        End Set
    End Property

    ''' <summary>
    ''' Range 3 mirrors ranges 1 and 2 under keys that begin with Range3.
    ''' </summary>
    <ComponentModel.Category("Rango 3")> _
    Public Property Range3Visible() As Boolean
        Get
            Return Propiedades("Range3Visible").Bool
        End Get
        Set(ByVal value As Boolean)
            Propiedades("Range3Visible").Bool = value
        End Set
    End Property

    ''' <summary>
    ''' Placement of range 3.
    ''' </summary>
    <ComponentModel.Category("Rango 3")> _
    Public Property Range3Placement() As Placement
        Get
            Return CType(Propiedades("Range3Placement").TipoDato, Placement)
        End Get
        Set(ByVal value As Placement)
            Propiedades("Range3Placement").TipoDato = value
        End Set
    End Property

    ''' <summary>
    ''' Offset of range 3 from the scale.
    ''' </summary>
    <ComponentModel.Category("Rango 3")> _
    Public Property Range3DistanceFromScale() As Integer
        Get
            Return Propiedades("Range3DistanceFromScale").Entero
        End Get
        Set(ByVal value As Integer)
            Propiedades("Range3DistanceFromScale").Entero = value
        End Set
    End Property

    ''' <summary>
    ''' Not compared against Range3EndValue or the scale limits.
    ''' </summary>
    <ComponentModel.Category("Rango 3")> _
    Public Property Range3StartValue() As Integer
        Get
            Return Propiedades("Range3StartValue").Entero
        End Get
        Set(ByVal value As Integer)
            Propiedades("Range3StartValue").Entero = value
        End Set
    End Property

    ''' <summary>
    ''' Start width of range 3.
    ''' </summary>
    <ComponentModel.Category("Rango 3")> _
    Public Property Range3StartWidth() As Integer
        Get
            Return Propiedades("Range3StartWidth").Entero
        End Get
        Set(ByVal value As Integer)
            Propiedades("Range3StartWidth").Entero = value
        End Set
    End Property

    ''' <summary>
    ''' End value of range 3.
    ''' </summary>
    <ComponentModel.Category("Rango 3")> _
    Public Property Range3EndValue() As Integer
        Get
            Return Propiedades("Range3EndValue").Entero
        End Get
        Set(ByVal value As Integer)
            Propiedades("Range3EndValue").Entero = value
        End Set
    End Property

    ''' <summary>
    ''' End width of range 3.
    ''' </summary>
    <ComponentModel.Category("Rango 3")> _
    Public Property Range3EndWidth() As Integer
        Get
            Return Propiedades("Range3EndWidth").Entero
        End Get
        Set(ByVal value As Integer)
            Propiedades("Range3EndWidth").Entero = value
        End Set
    End Property

    ''' <summary>
    ''' First color of range 3.
    ''' </summary>
    <ComponentModel.Category("Rango 3")> _
    Public Property Range3Color1() As Drawing.Color
        Get
            Return Propiedades("Range3Color1").Color
        End Get
        Set(ByVal value As Drawing.Color)
            Propiedades("Range3Color1").Color = value
        End Set
    End Property

    ''' <summary>
    ''' Second color of range 3.
    ''' </summary>
    <ComponentModel.Category("Rango 3")> _
    Public Property Range3Color2() As Drawing.Color
        Get
            Return Propiedades("Range3Color2").Color
        End Get
        Set(ByVal value As Drawing.Color)
            Propiedades("Range3Color2").Color = value
        End Set
    End Property

    ''' <summary>
    ''' RangeGradientType round trip through Entero.
    ''' </summary>
    <ComponentModel.Category("Rango 3")> _
    Public Property Range3GradientType() As RangeGradientType
        Get
            Return CType(Propiedades("Range3GradientType").Entero, RangeGradientType)
        End Get
        Set(ByVal value As RangeGradientType)
            Propiedades("Range3GradientType").Entero = value
        End Set
    End Property

    ''' <summary>
    ''' Hatch for range 3.
    ''' </summary>
    <ComponentModel.Category("Rango 3")> _
    Public Property Range3HatchStyle() As GaugeHatchStyle
        Get
            Return CType(Propiedades("Range3HatchStyle").Entero, GaugeHatchStyle)
        End Get
        Set(ByVal value As GaugeHatchStyle)
            Propiedades("Range3HatchStyle").Entero = value
        End Set
    End Property

    ''' <summary>
    ''' Outline color of range 3, the last range setting.
    ''' </summary>
    <ComponentModel.Category("Rango 3")> _
    Public Property Range3BorderColor() As Drawing.Color
        Get
            Return Propiedades("Range3BorderColor").Color
        End Get
        Set(ByVal value As Drawing.Color)
            Propiedades("Range3BorderColor").Color = value
        End Set
    End Property


#Region "IndicatorNumeric"

    ''' <summary>
    ''' Indicator visibility is independent of the other indicator settings, which keep their values
    ''' while it is hidden.
    ''' </summary>
    <ComponentModel.Category("Indicador numérico")> _
    Public Property IndicatorVisible() As Boolean
        Get
            Return Propiedades("IndicatorVisible").Bool
        End Get
        Set(ByVal value As Boolean)
            Propiedades("IndicatorVisible").Bool = value
        End Set
    End Property

    ''' <summary>
    ''' The indicator style enum goes through TipoDato, while the indicator gradient and hatch go
    ''' through Entero.
    ''' </summary>
    <ComponentModel.Category("Indicador numérico")> _
    Public Property IndicatorStyle() As NumericIndicatorStyle
        Get
            Return CType(Propiedades("IndicatorStyle").TipoDato, NumericIndicatorStyle)
        End Get
        Set(ByVal value As NumericIndicatorStyle)
            Propiedades("IndicatorStyle").TipoDato = value
        End Set
    End Property

    ''' <summary>
    ''' The decimal point flag and IndicatorDecimals are stored separately, and nothing here keeps
    ''' them consistent.
    ''' </summary>
    <ComponentModel.Category("Indicador numérico")> _
    Public Property IndicatorShowDecimalPoint() As Boolean
        Get
            Return Propiedades("IndicatorShowDecimalPoint").Bool
        End Get
        Set(ByVal value As Boolean)
            Propiedades("IndicatorShowDecimalPoint").Bool = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing requires the decimals to fit within IndicatorDigits. Values such as 5 decimals with
    ''' 3 digits are stored as given.
    ''' </summary>
    <ComponentModel.Category("Indicador numérico")> _
    Public Property IndicatorDecimals() As Integer
        Get
            Return Propiedades("IndicatorDecimals").Entero
        End Get
        Set(ByVal value As Integer)
            Propiedades("IndicatorDecimals").Entero = value
        End Set
    End Property

    ''' <summary>
    ''' Digit count, a plain integer with no bounds.
    ''' </summary>
    <ComponentModel.Category("Indicador numérico")> _
    Public Property IndicatorDigits() As Integer
        Get
            Return Propiedades("IndicatorDigits").Entero
        End Get
        Set(ByVal value As Integer)
            Propiedades("IndicatorDigits").Entero = value
        End Set
    End Property

    ''' <summary>
    ''' Color of the digits.
    ''' </summary>
    <ComponentModel.Category("Indicador numérico")> _
    Public Property IndicatorDigitColor() As Drawing.Color
        Get
            Return Propiedades("IndicatorDigitColor").Color
        End Get
        Set(ByVal value As Drawing.Color)
            Propiedades("IndicatorDigitColor").Color = value
        End Set
    End Property

    ''' <summary>
    ''' Color of the decimal digits, separate from the digit color.
    ''' </summary>
    <ComponentModel.Category("Indicador numérico")> _
    Public Property IndicatorDecimalColor() As Drawing.Color
        Get
            Return Propiedades("IndicatorDecimalColor").Color
        End Get
        Set(ByVal value As Drawing.Color)
            Propiedades("IndicatorDecimalColor").Color = value
        End Set
    End Property

    ''' <summary>
    ''' First indicator background color.
    ''' </summary>
    <ComponentModel.Category("Indicador numérico")> _
    Public Property IndicatorBackColor1() As Drawing.Color
        Get
            Return Propiedades("IndicatorBackColor1").Color
        End Get
        Set(ByVal value As Drawing.Color)
            Propiedades("IndicatorBackColor1").Color = value
        End Set
    End Property

    ''' <summary>
    ''' Second indicator background color.
    ''' </summary>
    <ComponentModel.Category("Indicador numérico")> _
    Public Property IndicatorBackColor2() As Drawing.Color
        Get
            Return Propiedades("IndicatorBackColor2").Color
        End Get
        Set(ByVal value As Drawing.Color)
            Propiedades("IndicatorBackColor2").Color = value
        End Set
    End Property

    ''' <summary>
    ''' Indicator gradient, cast back from Entero to GradientType on read.
    ''' </summary>
    <ComponentModel.Category("Indicador numérico")> _
    Public Property IndicatorGradientType() As GradientType
        Get
            Return CType(Propiedades("IndicatorGradientType").Entero, GradientType)
        End Get
        Set(ByVal value As GradientType)
            Propiedades("IndicatorGradientType").Entero = value
        End Set
    End Property

    ''' <summary>
    ''' Indicator hatch, cast back from Entero to GaugeHatchStyle on read.
    ''' </summary>
    <ComponentModel.Category("Indicador numérico")> _
    Public Property IndicatorHatchStyle() As GaugeHatchStyle
        Get
            Return CType(Propiedades("IndicatorHatchStyle").Entero, GaugeHatchStyle)
        End Get
        Set(ByVal value As GaugeHatchStyle)
            Propiedades("IndicatorHatchStyle").Entero = value
        End Set
    End Property

    ''' <summary>
    ''' Outline color of the indicator, the last indicator setting.
    ''' </summary>
    <ComponentModel.Category("Indicador numérico")> _
    Public Property IndicatorBorderColor() As Drawing.Color
        Get
            Return Propiedades("IndicatorBorderColor").Color
        End Get
        Set(ByVal value As Drawing.Color)
            Propiedades("IndicatorBorderColor").Color = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Nothing is rejected with an ArgumentNullException naming the parameter. Any other object is
    ''' then cast to Control, and a non-Control fails that cast before the helper runs.
    ''' </summary>
    Public Overrides Sub VincularA(ByVal c As Object)
        If c Is Nothing Then Throw New ArgumentNullException("c")
        ' The control is passed first and this object second, the reverse of the order
        ' AplicarPredeterminado uses with CopiaPropiedadesHomonimas.
        UIHelpers.VincularPropiedadesHomonimas(CType(c, Control), Me)
    End Sub

End Class
End Namespace
