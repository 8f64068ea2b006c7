' Hosts a gauge container with one circular gauge and one linear gauge stacked in the same area,
' and shows one at a time. Both share a pointer value and a numeric readout. The constructor
' builds every element through CrearGauge and then stores them in fields. The TipoMedidor setter
' points a set of shared alias fields (ranges, back frame, pointer, scale) at the visible gauge,
' so most styling properties act only on the gauge currently shown. Circular-only and linear-only
' properties use dedicated fields and always reach their own gauge, and container mouse presses
' are re-raised as GCMouseDown.
Option Strict Off
Option Explicit On 

Imports Dundas.Gauges.WinControl
Namespace Controles
''' --------------------------------------------------------------------------------
''' <summary>
''' Control con el que construimos los marcadores
''' </summary>
''' --------------------------------------------------------------------------------
<CLSCompliant(False)> _
Friend Class BingoGauge
    Inherits System.Windows.Forms.Control

    ''' <summary>
    ''' Raised by GaugeContainer1_MouseDown with the container as sender, not this control. The
    ''' container is docked to fill this control, so presses land on the child and would never reach
    ''' this control's own MouseDown.
    ''' </summary>
    Public Event GCMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    ''' <summary>
    ''' Not created at declaration; it stays Nothing until CrearGauge assigns it. WithEvents makes
    ''' the Handles clause on the MouseDown handler attach at that moment.
    ''' </summary>
    Friend WithEvents GaugeContainer1 As Dundas.Gauges.WinControl.GaugeContainer
    ''' <summary>
    ''' Backing value for TipoMedidor. It starts at the enum's default and is written only at the
    ''' end of the setter, which lets the setter compare the incoming value with the previous one.
    ''' </summary>
    Private _TipoMedidor As TiposMedidor
    Private _GC As Dundas.Gauges.WinControl.GaugeContainer
    ''' <summary>
    ''' Reference used by the constructor to read the elements and by the BackColor setter; the
    ''' constructor points it at GaugeContainer1. Assigning another container later changes only
    ''' where BackColor writes go, because every element field was already taken from the original
    ''' container.
    ''' </summary>
    Public Property GC() As Dundas.Gauges.WinControl.GaugeContainer
        Get
            Return _GC
        End Get
        Set(ByVal Value As Dundas.Gauges.WinControl.GaugeContainer)
            _GC = Value
        End Set
    End Property
    ''' <summary>
    ''' cg, lg, cp, lp, cs and ls are set once in the constructor and never repointed. Properties
    ''' built on them therefore always change their own gauge, even while that gauge is hidden.
    ''' </summary>
    Private cg As Dundas.Gauges.WinControl.CircularGauge
    Private lg As Dundas.Gauges.WinControl.LinearGauge

    ''' <summary>
    ''' r1, r2, r3, b, pb and s are aliases that the TipoMedidor setter points at the visible
    ''' gauge's parts. They are Nothing until that setter first runs, which the constructor does
    ''' before returning.
    ''' </summary>
    Private r1 As Dundas.Gauges.WinControl.RangeBase = Nothing
    Private r2 As Dundas.Gauges.WinControl.RangeBase = Nothing
    Private r3 As Dundas.Gauges.WinControl.RangeBase = Nothing
    Private b As Dundas.Gauges.WinControl.BackFrame = Nothing
    ''' <summary>
    ''' Declared as PointerBase so the shared pointer properties work on either the CircularPointer
    ''' or the LinearPointer it is pointed at.
    ''' </summary>
    Private pb As Dundas.Gauges.WinControl.PointerBase = Nothing
    Private cp As Dundas.Gauges.WinControl.CircularPointer
    Private lp As Dundas.Gauges.WinControl.LinearPointer
    Private n As Dundas.Gauges.WinControl.NumericIndicator = Nothing
    ''' <summary>
    ''' Declared as ScaleBase for the same reason: it receives either cs or ls.
    ''' </summary>
    Private s As Dundas.Gauges.WinControl.ScaleBase = Nothing
    Private cs As Dundas.Gauges.WinControl.CircularScale
    Private ls As Dundas.Gauges.WinControl.LinearScale


    ''' <summary>
    ''' Order matters here. CrearGauge must run first: it creates the container, opens BeginInit and
    ''' SuspendLayout, and adds exactly one circular gauge, one linear gauge and one numeric
    ''' indicator, each gauge with one pointer and one scale. That is what every index 0 lookup
    ''' below depends on.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        CrearGauge()
        GC = Me.GaugeContainer1
        cg = GC.CircularGauges(0)
        lg = GC.LinearGauges(0)
        n = GC.NumericIndicators(0)
        lp = lg.Pointers(0)
        cp = cg.Pointers(0)
        cs = cg.Scales(0)
        ls = lg.Scales(0)
        ' Fills the alias fields. It must come after cg, lg, cp, cs, lp and ls are assigned,
        ' because the setter reads all of them.
        Me.TipoMedidor = TiposMedidor.MedidorCircular

        AllowDrop = True
        ' The container was given Dock Fill in CrearGauge. Once it is a child here, it takes the
        ' whole client area, and the Location and Size assigned in CrearGauge give way to docking.
        Controls.Add(Me.GaugeContainer1)
        Me.Size = New System.Drawing.Size(367, 225)
        ' Closes the BeginInit opened in CrearGauge after all elements and the gauge type are
        ' configured. ResumeLayout(False) followed by PerformLayout balances the SuspendLayout
        ' from the same method.
        DirectCast(Me.GaugeContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    ''' <summary>
    ''' Toggles visibility between the two gauges, repoints r1 to r3, b, pb and s, and then
    ''' refreshes the container. Styling set through those aliases reached only the gauge active at
    ''' that moment, so it stays with that gauge after a switch. Set this property before the
    ''' styling properties, or the styling lands on the hidden gauge.
    ''' </summary>
    Public Property TipoMedidor() As TiposMedidor
        Get
            Return _TipoMedidor
        End Get
        Set(ByVal Value As TiposMedidor)
            ' The circular branch never touches range visibility, so the circular ranges keep
            ' whatever Visible state they already had.
            If Value = TiposMedidor.MedidorCircular Then
                lg.Visible = False
                cg.Visible = True
                r1 = cg.Ranges(0)
                r2 = cg.Ranges(1)
                r3 = cg.Ranges(2)
                b = cg.BackFrame
                pb = cp
                s = cs
            Else
                cg.Visible = False
                lg.Visible = True
                r1 = lg.Ranges(0)
                r2 = lg.Ranges(1)
                r3 = lg.Ranges(2)
                b = lg.BackFrame
                pb = lp
                s = ls
                ' The test uses the old value because _TipoMedidor is assigned only after it.
                ' Going from circular to linear hides the three linear ranges, since r1 to r3 were
                ' just pointed at them. Setting linear again while already linear leaves their
                ' visibility alone.
                If Value <> _TipoMedidor Then
                    Range1Visible = False
                    Range2Visible = False
                    Range3Visible = False
                End If
            End If
            _TipoMedidor = Value
            ' Redraws the container so the visibility change shows at once, not on the next paint.
            Me.GaugeContainer1.Refresh()
        End Set
    End Property

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Valor que devuelve el control
    ''' </summary>
    ''' <remarks>
    ''' Valor que devuelve el control, independientemente de que sea linear o circular
    ''' </remarks>
    Public Property Valor() As Double
        Get
            ' Reads only the circular pointer. It matches the linear pointer and the readout as
            ' long as values arrive through this property's setter, which writes all three.
            Return cg.Pointers(0).Value
        End Get
        Set(ByVal Value As Double)
            ' Writes the same number to both pointers and the numeric indicator. For example,
            ' assigning 46.5 puts 46.5 on the circular needle, the linear pointer and the readout,
            ' so a later TipoMedidor switch shows the same value with no new write.
            cg.Pointers(0).Value = Value
            lg.Pointers(0).Value = Value
            n.Value = Value

        End Set
    End Property

    ''' <summary>
    ''' Category groups the property under the "Fondo" heading in the designer's property grid, as
    ''' the other Category attributes do with their own headings. The getter always returns White,
    ''' whatever was assigned. The setter forwards to GC's BackColor and does not call the base
    ''' implementation, so the Control's own BackColor is left untouched.
    ''' </summary>
    <System.ComponentModel.Category("Fondo")> _
    Public Overrides Property BackColor() As System.Drawing.Color
        Get
            Return System.Drawing.Color.White
        End Get
        Set(ByVal Value As System.Drawing.Color)
            GC.BackColor = Value
        End Set
    End Property

    ''' <summary>
    ''' Acts on b, the back frame of the gauge TipoMedidor chose. It does not reach the container's
    ''' own back frame set up in CrearGauge. The circular gauge starts with a Circular shape and the
    ''' linear one with a Rectangular shape.
    ''' </summary>
    <System.ComponentModel.Category("Fondo")> _
    Public Property BackFrameShape() As Dundas.Gauges.WinControl.BackFrameShape
        Get
            Return b.Shape
        End Get
        Set(ByVal Value As Dundas.Gauges.WinControl.BackFrameShape)
            b.Shape() = Value
        End Set
    End Property

    ''' <summary>
    ''' Both gauges start with the Edged style from CrearGauge. A value set here stays with the
    ''' gauge active at the time.
    ''' </summary>
    <System.ComponentModel.Category("Fondo")> _
    Public Property BackFrameStyle() As Dundas.Gauges.WinControl.BackFrameStyle
        Get
            Return b.Style
        End Get
        Set(ByVal Value As Dundas.Gauges.WinControl.BackFrameStyle)
            b.Style() = Value
        End Set
    End Property
    ''' <summary>
    ''' BackFrameColor1 and BackFrameColor2 are the start and end colours of the active back frame's
    ''' gradient. BackFrameGradientType decides how they are blended.
    ''' </summary>
    <System.ComponentModel.Category("Fondo")> _
    Public Property BackFrameColor1() As System.Drawing.Color
        Get
            Return b.BackColor()
        End Get
        Set(ByVal Value As System.Drawing.Color)
            b.BackColor() = Value
        End Set
    End Property

    <System.ComponentModel.Category("Fondo")> _
    Public Property BackFrameColor2() As System.Drawing.Color
        Get
            Return b.BackGradientEndColor()
        End Get
        Set(ByVal Value As System.Drawing.Color)
            b.BackGradientEndColor() = Value
        End Set
    End Property

    <System.ComponentModel.Category("Fondo")> _
    Public Property BackFrameGradientType() As Dundas.Gauges.WinControl.GradientType
        Get
            Return b.BackGradientType
        End Get
        Set(ByVal Value As Dundas.Gauges.WinControl.GradientType)
            b.BackGradientType = Value
        End Set
    End Property

    ''' <summary>
    ''' Hatch pattern for the active back frame's fill, kept separately for the circular and linear
    ''' gauges.
    ''' </summary>
    <System.ComponentModel.Category("Fondo")> _
    Public Property BackFrameHatchStyle() As Dundas.Gauges.WinControl.GaugeHatchStyle
        Get
            Return b.BackHatchStyle
        End Get
        Set(ByVal Value As Dundas.Gauges.WinControl.GaugeHatchStyle)
            b.BackHatchStyle = Value
        End Set
    End Property
    ''' <summary>
    ''' Passes through to the GlassEffect of the active back frame.
    ''' </summary>
    <System.ComponentModel.Category("Fondo")> _
    Public Property GlassStyle() As Dundas.Gauges.WinControl.GlassEffect
        Get
            Return b.GlassEffect
        End Get
        Set(ByVal Value As Dundas.Gauges.WinControl.GlassEffect)
            b.GlassEffect = Value
        End Set
    End Property

    ''' <summary>
    ''' Frame thickness of the active back frame. CrearGauge sets 5 on the circular gauge and leaves
    ''' the linear gauge at the library default.
    ''' </summary>
    <System.ComponentModel.Category("Fondo")> _
    Public Property BackFrameWidth() As Integer
        Get
            Return b.FrameWidth()
        End Get
        Set(ByVal Value As Integer)
            b.FrameWidth() = Value
        End Set
    End Property


    ''' <summary>
    ''' The three border properties also go through b, so the circular and linear gauges each keep
    ''' their own border colour, style and width.
    ''' </summary>
    <System.ComponentModel.Category("Borde")> _
    Public Property BorderColor() As System.Drawing.Color
        Get
            Return b.BorderColor()
        End Get
        Set(ByVal Value As System.Drawing.Color)
            b.BorderColor() = Value
        End Set
    End Property
    <System.ComponentModel.Category("Borde")> _
    Public Property BorderStyle() As Dundas.Gauges.WinControl.GaugeDashStyle
        Get
            Return b.BorderStyle()
        End Get
        Set(ByVal Value As Dundas.Gauges.WinControl.GaugeDashStyle)
            b.BorderStyle() = Value
        End Set
    End Property
    <System.ComponentModel.Category("Borde")> _
    Public Property BorderWidth() As Integer
        Get
            Return b.BorderWidth()
        End Get
        Set(ByVal Value As Integer)
            b.BorderWidth() = Value
        End Set
    End Property

    ''' <summary>
    ''' Multiplier of the active scale only; the hidden gauge's scale keeps its own.
    ''' </summary>
    <System.ComponentModel.Category("Escala")> _
    Public Property Multiplier() As Integer
        Get
            Return s.Multiplier
        End Get
        Set(ByVal Value As Integer)
            s.Multiplier() = Value
        End Set
    End Property
    ''' <summary>
    ''' Changes only the active scale. The other gauge keeps its own limits, so the same Valor can
    ''' fall inside one gauge's scale and outside the other's.
    ''' </summary>
    <System.ComponentModel.Category("Escala")> _
    Public Property ScaleMax() As Integer
        Get
            Return s.Maximum
        End Get
        Set(ByVal Value As Integer)
            s.Maximum() = Value
        End Set
    End Property
    ''' <summary>
    ''' Lower limit of the active scale, set independently of ScaleMax.
    ''' </summary>
    <System.ComponentModel.Category("Escala")> _
    Public Property ScaleMin() As Integer
        Get
            Return s.Minimum
        End Get
        Set(ByVal Value As Integer)
            s.Minimum() = Value
        End Set
    End Property
    ''' <summary>
    ''' Uses cs directly, so it always changes the circular scale, even while the linear gauge is
    ''' shown. With the defaults from CrearGauge (start 60, sweep 240), the arc runs from 60 to 300
    ''' degrees, because 60 + 240 = 300.
    ''' </summary>
    <System.ComponentModel.Category("Escala")> _
    Public Property StartAngle() As Integer
        Get
            Return cs.StartAngle()
        End Get
        Set(ByVal Value As Integer)
            cs.StartAngle() = Value
        End Set
    End Property
    ''' <summary>
    ''' Maps to SweepAngle, which is the span of the arc, not its end position. Changing only
    ''' StartAngle keeps the 240-degree span and moves where the arc ends.
    ''' </summary>
    <System.ComponentModel.Category("Escala")> _
    Public Property Angle() As Integer
        Get
            Return cs.SweepAngle()
        End Get
        Set(ByVal Value As Integer)
            cs.SweepAngle() = Value
        End Set
    End Property
    ''' <summary>
    ''' Circular scale only, through cs. It starts at 36.
    ''' </summary>
    <System.ComponentModel.Category("Escala")> _
    Public Property Radius() As Integer
        Get
            Return cs.Radius
        End Get
        Set(ByVal Value As Integer)
            cs.Radius() = Value
        End Set
    End Property
    ''' <summary>
    ''' CInt rounds half to even. For example, a width of 8.5 reads back as 8 and 9.5 as 10, so a
    ''' fractional width from the scale does not always read back as written.
    ''' </summary>
    <System.ComponentModel.Category("Escala")> _
    Public Property ScaleWidth() As Integer
        Get
            Return CInt(s.Width)
        End Get
        Set(ByVal Value As Integer)
            s.Width() = Value
        End Set
    End Property
    ''' <summary>
    ''' Start colour of the active scale's fill. ScaleColor2 is the end colour, and
    ''' ScaleGradientType sets how the two blend.
    ''' </summary>
    <System.ComponentModel.Category("Escala")> _
    Public Property ScaleColor1() As System.Drawing.Color
        Get
            Return s.FillColor()
        End Get
        Set(ByVal Value As System.Drawing.Color)
            s.FillColor() = Value
        End Set
    End Property

    <System.ComponentModel.Category("Escala")> _
    Public Property ScaleColor2() As System.Drawing.Color
        Get
            Return s.FillGradientEndColor()
        End Get
        Set(ByVal Value As System.Drawing.Color)
            s.FillGradientEndColor() = Value
        End Set
    End Property

    <System.ComponentModel.Category("Escala")> _
    Public Property ScaleGradientType() As Dundas.Gauges.WinControl.GradientType
        Get
            Return s.FillGradientType()
        End Get
        Set(ByVal Value As Dundas.Gauges.WinControl.GradientType)
            s.FillGradientType() = Value
        End Set
    End Property

    ''' <summary>
    ''' Hatch pattern of the active scale's fill.
    ''' </summary>
    <System.ComponentModel.Category("Escala")> _
    Public Property ScaleHatchStyle() As Dundas.Gauges.WinControl.GaugeHatchStyle
        Get
            Return s.FillHatchStyle()
        End Get
        Set(ByVal Value As Dundas.Gauges.WinControl.GaugeHatchStyle)
            s.FillHatchStyle() = Value
        End Set
    End Property

    ''' <summary>
    ''' r1 is the first entry of the active gauge's Ranges collection: Rango1 (0 to 30) on the
    ''' circular gauge, and the range named Default on the linear gauge. The linear ranges are set
    ''' to invisible each time the type switches to linear.
    ''' </summary>
    <System.ComponentModel.Category("Rango 1")> _
    Public Property Range1Visible() As Boolean
        Get
            Return r1.Visible
        End Get
        Set(ByVal Value As Boolean)
            r1.Visible() = Value
        End Set
    End Property
    ''' <summary>
    ''' Placement of the active first range relative to its scale.
    ''' </summary>
    <System.ComponentModel.Category("Rango 1")> _
    Public Property Range1Placement() As Dundas.Gauges.WinControl.Placement
        Get
            Return r1.Placement
        End Get
        Set(ByVal Value As Dundas.Gauges.WinControl.Placement)
            r1.Placement() = Value
        End Set
    End Property
    ''' <summary>
    ''' Distance between the active first range and its scale.
    ''' </summary>
    <System.ComponentModel.Category("Rango 1")> _
    Public Property Range1DistanceFromScale() As Integer
        Get
            Return r1.DistanceFromScale()
        End Get
        Set(ByVal Value As Integer)
            r1.DistanceFromScale() = Value
        End Set
    End Property
    ''' <summary>
    ''' Integer wrappers over the range bounds. Under Option Strict Off, values convert implicitly
    ''' in both directions, so only whole numbers pass through these properties. The circular
    ''' defaults from CrearGauge are 0 to 30 for Rango1.
    ''' </summary>
    <System.ComponentModel.Category("Rango 1")> _
    Public Property Range1StartValue() As Integer
        Get
            Return r1.StartValue
        End Get
        Set(ByVal Value As Integer)
            r1.StartValue() = Value
        End Set
    End Property
    ''' <summary>
    ''' Thickness at the start of the band. CrearGauge sets only EndWidth (15) on the circular
    ''' ranges, so StartWidth begins at the library default.
    ''' </summary>
    <System.ComponentModel.Category("Rango 1")> _
    Public Property Range1StartWidth() As Integer
        Get
            Return r1.StartWidth
        End Get
        Set(ByVal Value As Integer)
            r1.StartWidth() = Value
        End Set
    End Property
    ''' <summary>
    ''' Upper bound of the first range. It starts at 30 on the circular gauge, which equals
    ''' Range2StartValue, so the two bands meet without a gap.
    ''' </summary>
    <System.ComponentModel.Category("Rango 1")> _
Public Property Range1EndValue() As Integer
        Get
            Return r1.EndValue()
        End Get
        Set(ByVal Value As Integer)
            r1.EndValue() = Value
        End Set
    End Property
    ''' <summary>
    ''' Thickness at the end of the band, 15 by default on the circular gauge.
    ''' </summary>
    <System.ComponentModel.Category("Rango 1")> _
    Public Property Range1EndWidth() As Integer
        Get
            Return r1.EndWidth
        End Get
        Set(ByVal Value As Integer)
            r1.EndWidth() = Value
        End Set
    End Property
    ''' <summary>
    ''' Range1Color1 is the fill colour and Range1Color2 the gradient end colour.
    ''' Range1GradientType, a range-specific enum, chooses how they blend.
    ''' </summary>
    <System.ComponentModel.Category("Rango 1")> _
    Public Property Range1Color1() As System.Drawing.Color
        Get
            Return r1.FillColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            r1.FillColor() = Value
        End Set
    End Property
    <System.ComponentModel.Category("Rango 1")> _
    Public Property Range1Color2() As System.Drawing.Color
        Get
            Return r1.FillGradientEndColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            r1.FillGradientEndColor() = Value
        End Set
    End Property
    <System.ComponentModel.Category("Rango 1")> _
    Public Property Range1GradientType() As Dundas.Gauges.WinControl.RangeGradientType
        Get
            Return r1.FillGradientType()
        End Get
        Set(ByVal Value As Dundas.Gauges.WinControl.RangeGradientType)
            r1.FillGradientType() = Value
        End Set
    End Property
    ''' <summary>
    ''' Hatch pattern of the active first range.
    ''' </summary>
    <System.ComponentModel.Category("Rango 1")> _
    Public Property Range1HatchStyle() As Dundas.Gauges.WinControl.GaugeHatchStyle
        Get
            Return r1.FillHatchStyle()
        End Get
        Set(ByVal Value As Dundas.Gauges.WinControl.GaugeHatchStyle)
            r1.FillHatchStyle() = Value
        End Set
    End Property

    ''' <summary>
    ''' Border colour of the active first range. The circular ranges get a Solid border style in
    ''' CrearGauge.
    ''' </summary>
    <System.ComponentModel.Category("Rango 1")> _
    Public Property Range1BorderColor() As System.Drawing.Color
        Get
            Return r1.BorderColor()
        End Get
        Set(ByVal Value As System.Drawing.Color)
            r1.BorderColor() = Value
        End Set
    End Property

    ''' <summary>
    ''' r2 is index 1: Rango2 (30 to 70) on the circular gauge, and the range named Range1 on the
    ''' linear gauge. The linear names run one step behind these property names.
    ''' </summary>
    <System.ComponentModel.Category("Rango 2")> _
    Public Property Range2Visible() As Boolean
        Get
            Return r2.Visible
        End Get
        Set(ByVal Value As Boolean)
            r2.Visible() = Value
        End Set
    End Property
    ''' <summary>
    ''' Placement of the active second range.
    ''' </summary>
    <System.ComponentModel.Category("Rango 2")> _
    Public Property Range2Placement() As Dundas.Gauges.WinControl.Placement
        Get
            Return r2.Placement
        End Get
        Set(ByVal Value As Dundas.Gauges.WinControl.Placement)
            r2.Placement() = Value
        End Set
    End Property
    ''' <summary>
    ''' Distance between the active second range and its scale.
    ''' </summary>
    <System.ComponentModel.Category("Rango 2")> _
    Public Property Range2DistanceFromScale() As Integer
        Get
            Return r2.DistanceFromScale()
        End Get
        Set(ByVal Value As Integer)
            r2.DistanceFromScale() = Value
        End Set
    End Property
    ''' <summary>
    ''' Starts at 30 on the circular gauge, matching Range1EndValue. Keep the two equal if the bands
    ''' should stay contiguous.
    ''' </summary>
    <System.ComponentModel.Category("Rango 2")> _
    Public Property Range2StartValue() As Integer
        Get
            Return r2.StartValue
        End Get
        Set(ByVal Value As Integer)
            r2.StartValue() = Value
        End Set
    End Property
    ''' <summary>
    ''' Start thickness of the active second range.
    ''' </summary>
    <System.ComponentModel.Category("Rango 2")> _
    Public Property Range2StartWidth() As Integer
        Get
            Return r2.StartWidth
        End Get
        Set(ByVal Value As Integer)
            r2.StartWidth() = Value
        End Set
    End Property
    ''' <summary>
    ''' Starts at 70 on the circular gauge. Range3StartValue has to be set to this value for the
    ''' third band to continue from here.
    ''' </summary>
    <System.ComponentModel.Category("Rango 2")> _
    Public Property Range2EndValue() As Integer
        Get
            Return r2.EndValue()
        End Get
        Set(ByVal Value As Integer)
            r2.EndValue() = Value
        End Set
    End Property
    ''' <summary>
    ''' End thickness of the active second range.
    ''' </summary>
    <System.ComponentModel.Category("Rango 2")> _
    Public Property Range2EndWidth() As Integer
        Get
            Return r2.EndWidth
        End Get
        Set(ByVal Value As Integer)
            r2.EndWidth() = Value
        End Set
    End Property
    ''' <summary>
    ''' Fill and gradient end colours of the active second range. On the circular gauge, the fill
    ''' starts as the first range's gradient end colour.
    ''' </summary>
    <System.ComponentModel.Category("Rango 2")> _
    Public Property Range2Color1() As System.Drawing.Color
        Get
            Return r2.FillColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            r2.FillColor() = Value
        End Set
    End Property
    <System.ComponentModel.Category("Rango 2")> _
    Public Property Range2Color2() As System.Drawing.Color
        Get
            Return r2.FillGradientEndColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            r2.FillGradientEndColor() = Value
        End Set
    End Property
    ''' <summary>
    ''' Blend type for the active second range's fill.
    ''' </summary>
    <System.ComponentModel.Category("Rango 2")> _
    Public Property Range2GradientType() As Dundas.Gauges.WinControl.RangeGradientType
        Get
            Return r2.FillGradientType()
        End Get
        Set(ByVal Value As Dundas.Gauges.WinControl.RangeGradientType)
            r2.FillGradientType() = Value
        End Set
    End Property
    ''' <summary>
    ''' Hatch pattern of the active second range.
    ''' </summary>
    <System.ComponentModel.Category("Rango 2")> _
    Public Property Range2HatchStyle() As Dundas.Gauges.WinControl.GaugeHatchStyle
        Get
            Return r2.FillHatchStyle()
        End Get
        Set(ByVal Value As Dundas.Gauges.WinControl.GaugeHatchStyle)
            r2.FillHatchStyle() = Value
        End Set
    End Property

    ''' <summary>
    ''' Border colour of the active second range.
    ''' </summary>
    <System.ComponentModel.Category("Rango 2")> _
    Public Property Range2BorderColor() As System.Drawing.Color
        Get
            Return r2.BorderColor()
        End Get
        Set(ByVal Value As System.Drawing.Color)
            r2.BorderColor() = Value
        End Set
    End Property

    ''' <summary>
    ''' r3 is index 2: Rango3 on the circular gauge and Range2 on the linear gauge. Rango3 gets no
    ''' StartValue or EndValue in CrearGauge, so its bounds are the library defaults until
    ''' Range3StartValue and Range3EndValue are assigned.
    ''' </summary>
    <System.ComponentModel.Category("Rango 3")> _
    Public Property Range3Visible() As Boolean
        Get
            Return r3.Visible
        End Get
        Set(ByVal Value As Boolean)
            r3.Visible() = Value
        End Set
    End Property
    ''' <summary>
    ''' Placement of the active third range.
    ''' </summary>
    <System.ComponentModel.Category("Rango 3")> _
    Public Property Range3Placement() As Dundas.Gauges.WinControl.Placement
        Get
            Return r3.Placement
        End Get
        Set(ByVal Value As Dundas.Gauges.WinControl.Placement)
            r3.Placement() = Value
        End Set
    End Property
    ''' <summary>
    ''' Distance between the active third range and its scale.
    ''' </summary>
    <System.ComponentModel.Category("Rango 3")> _
    Public Property Range3DistanceFromScale() As Integer
        Get
            Return r3.DistanceFromScale()
        End Get
        Set(ByVal Value As Integer)
            r3.DistanceFromScale() = Value
        End Set
    End Property
    ''' <summary>
    ''' To continue the circular bands, set this to Range2EndValue, which is 70 by default.
    ''' </summary>
    <System.ComponentModel.Category("Rango 3")> _
    Public Property Range3StartValue() As Integer
        Get
            Return r3.StartValue
        End Get
        Set(ByVal Value As Integer)
            r3.StartValue() = Value
        End Set
    End Property
    ''' <summary>
    ''' Start thickness of the active third range.
    ''' </summary>
    <System.ComponentModel.Category("Rango 3")> _
    Public Property Range3StartWidth() As Integer
        Get
            Return r3.StartWidth
        End Get
        Set(ByVal Value As Integer)
            r3.StartWidth() = Value
        End Set
    End Property
    ''' <summary>
    ''' Upper bound of the third range. It is usually ScaleMax if the bands should cover the whole
    ''' scale.
    ''' </summary>
    <System.ComponentModel.Category("Rango 3")> _
Public Property Range3EndValue() As Integer
        Get
            Return r3.EndValue()
        End Get
        Set(ByVal Value As Integer)
            r3.EndValue() = Value
        End Set
    End Property
    ''' <summary>
    ''' End thickness of the active third range, 15 by default on the circular gauge.
    ''' </summary>
    <System.ComponentModel.Category("Rango 3")> _
    Public Property Range3EndWidth() As Integer
        Get
            Return r3.EndWidth
        End Get
        Set(ByVal Value As Integer)
            r3.EndWidth() = Value
        End Set
    End Property
    ''' <summary>
    ''' Fill and gradient end colours of the active third range. On the circular gauge, the fill
    ''' starts as the second range's gradient end colour.
    ''' </summary>
    <System.ComponentModel.Category("Rango 3")> _
    Public Property Range3Color1() As System.Drawing.Color
        Get
            Return r3.FillColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            r3.FillColor() = Value
        End Set
    End Property
    <System.ComponentModel.Category("Rango 3")> _
    Public Property Range3Color2() As System.Drawing.Color
        Get
            Return r3.FillGradientEndColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            r3.FillGradientEndColor() = Value
        End Set
    End Property

    ''' <summary>
    ''' Blend type for the active third range's fill.
    ''' </summary>
    <System.ComponentModel.Category("Rango 3")> _
    Public Property Range3GradientType() As Dundas.Gauges.WinControl.RangeGradientType
        Get
            Return r3.FillGradientType()
        End Get
        Set(ByVal Value As Dundas.Gauges.WinControl.RangeGradientType)
            r3.FillGradientType() = Value
        End Set
    End Property
    ''' <summary>
    ''' Hatch pattern of the active third range.
    ''' </summary>
    <System.ComponentModel.Category("Rango 3")> _
    Public Property Range3HatchStyle() As Dundas.Gauges.WinControl.GaugeHatchStyle
        Get
            Return r3.FillHatchStyle()
        End Get
        Set(ByVal Value As Dundas.Gauges.WinControl.GaugeHatchStyle)
            r3.FillHatchStyle() = Value
        End Set
    End Property


    ''' <summary>
    ''' Border colour of the active third range.
    ''' </summary>
    <System.ComponentModel.Category("Rango 3")> _
    Public Property Range3BorderColor() As System.Drawing.Color
        Get
            Return r3.BorderColor()
        End Get
        Set(ByVal Value As System.Drawing.Color)
            r3.BorderColor() = Value
        End Set
    End Property
    ''' <summary>
    ''' Goes through pb, so it changes the pointer of the gauge currently shown.
    ''' </summary>
    <System.ComponentModel.Category("Marcador")> _
    Public Property MarkerStyle() As Dundas.Gauges.WinControl.MarkerStyle
        Get
            Return pb.MarkerStyle()
        End Get
        Set(ByVal Value As Dundas.Gauges.WinControl.MarkerStyle)
            pb.MarkerStyle() = Value
        End Set
    End Property
    ''' <summary>
    ''' CInt rounds a fractional pointer width half to even when read, for example 2.5 reads as 2.
    ''' </summary>
    <System.ComponentModel.Category("Marcador")> _
    Public Property PointerWidth() As Integer
        Get
            Return CInt(pb.Width)
        End Get
        Set(ByVal Value As Integer)
            pb.Width() = Value
        End Set
    End Property
    ''' <summary>
    ''' Border width of the active pointer.
    ''' </summary>
    <System.ComponentModel.Category("Marcador")> _
    Public Property PointerBorderWidth() As Integer
        Get
            Return pb.BorderWidth()
        End Get
        Set(ByVal Value As Integer)
            pb.BorderWidth() = Value
        End Set
    End Property
    ''' <summary>
    ''' Border colour of the active pointer.
    ''' </summary>
    <System.ComponentModel.Category("Marcador")> _
    Public Property PointerBorderColor() As System.Drawing.Color
        Get
            Return pb.BorderColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            pb.BorderColor = Value
        End Set
    End Property
    ''' <summary>
    ''' Border dash style of the active pointer.
    ''' </summary>
    <System.ComponentModel.Category("Marcador")> _
    Public Property PointerBorderStyle() As Dundas.Gauges.WinControl.GaugeDashStyle
        Get
            Return pb.BorderStyle()
        End Get
        Set(ByVal Value As Dundas.Gauges.WinControl.GaugeDashStyle)
            pb.BorderStyle() = Value
        End Set
    End Property
    ''' <summary>
    ''' CrearGauge stores a gradient end colour on the circular pointer but sets its gradient type
    ''' to None. The end colour given here and in PointerColor2 takes part only once
    ''' PointerGradientType is changed.
    ''' </summary>
    <System.ComponentModel.Category("Marcador")> _
    Public Property PointerColor1() As System.Drawing.Color
        Get
            Return pb.FillColor()
        End Get
        Set(ByVal Value As System.Drawing.Color)
            pb.FillColor() = Value
        End Set
    End Property
    <System.ComponentModel.Category("Marcador")> _
    Public Property PointerColor2() As System.Drawing.Color
        Get
            Return pb.FillGradientEndColor()
        End Get
        Set(ByVal Value As System.Drawing.Color)
            pb.FillGradientEndColor() = Value
        End Set
    End Property

    ''' <summary>
    ''' Blend type for the active pointer's fill.
    ''' </summary>
    <System.ComponentModel.Category("Marcador")> _
    Public Property PointerGradientType() As Dundas.Gauges.WinControl.GradientType
        Get
            Return pb.FillGradientType
        End Get
        Set(ByVal Value As Dundas.Gauges.WinControl.GradientType)
            pb.FillGradientType() = Value
        End Set
    End Property
    ''' <summary>
    ''' Hatch pattern of the active pointer.
    ''' </summary>
    <System.ComponentModel.Category("Marcador")> _
    Public Property PointerHatchStyle() As Dundas.Gauges.WinControl.GaugeHatchStyle
        Get
            Return pb.FillHatchStyle()
        End Get
        Set(ByVal Value As Dundas.Gauges.WinControl.GaugeHatchStyle)
            pb.FillHatchStyle() = Value
        End Set
    End Property
    ''' <summary>
    ''' Uses cp, so it changes the circular pointer even while the linear gauge is shown.
    ''' </summary>
    <System.ComponentModel.Category("Marcador")> _
    Public Property CircularPointerType() As Dundas.Gauges.WinControl.CircularPointerType
        Get
            Return cp.Type()
        End Get
        Set(ByVal Value As Dundas.Gauges.WinControl.CircularPointerType)
            cp.Type() = Value
        End Set
    End Property
    ''' <summary>
    ''' Circular needle shape, Style4 by default from CrearGauge. It always acts on cp.
    ''' </summary>
    <System.ComponentModel.Category("Marcador")> _
    Public Property NeedleStyle() As Dundas.Gauges.WinControl.NeedleStyle
        Get
            Return cp.NeedleStyle()
        End Get
        Set(ByVal Value As Dundas.Gauges.WinControl.NeedleStyle)
            cp.NeedleStyle() = Value
        End Set
    End Property

    ''' <summary>
    ''' All the "Centro" properties act on the circular pointer's cap through cp, whichever gauge is
    ''' visible.
    ''' </summary>
    <System.ComponentModel.Category("Centro")> _
    Public Property PointerCapVisible() As Boolean
        Get
            Return cp.CapVisible
        End Get
        Set(ByVal Value As Boolean)
            cp.CapVisible = Value
        End Set
    End Property

    ''' <summary>
    ''' Cap fill colour. PointerCapColor2 is the gradient end, and PointerCapGradientType chooses
    ''' the blend.
    ''' </summary>
    <System.ComponentModel.Category("Centro")> _
    Public Property PointerCapColor1() As System.Drawing.Color
        Get
            Return cp.CapFillColor()
        End Get
        Set(ByVal Value As System.Drawing.Color)
            cp.CapFillColor() = Value
        End Set
    End Property

    <System.ComponentModel.Category("Centro")> _
    Public Property PointerCapColor2() As System.Drawing.Color
        Get
            Return cp.CapFillGradientEndColor()
        End Get
        Set(ByVal Value As System.Drawing.Color)
            cp.CapFillGradientEndColor() = Value
        End Set
    End Property
    <System.ComponentModel.Category("Centro")> _
    Public Property PointerCapGradientType() As Dundas.Gauges.WinControl.GradientType
        Get
            Return cp.CapFillGradientType()
        End Get
        Set(ByVal Value As Dundas.Gauges.WinControl.GradientType)
            cp.CapFillGradientType() = Value
        End Set
    End Property
    ''' <summary>
    ''' Hatch pattern of the circular pointer's cap.
    ''' </summary>
    <System.ComponentModel.Category("Centro")> _
    Public Property PointerCapHatchStyle() As Dundas.Gauges.WinControl.GaugeHatchStyle
        Get
            Return cp.CapFillHatchStyle()
        End Get
        Set(ByVal Value As Dundas.Gauges.WinControl.GaugeHatchStyle)
            cp.CapFillHatchStyle() = Value
        End Set
    End Property
    ''' <summary>
    ''' The getter rounds with CInt. The setter applies only values from 1 to 999: 45 (the default)
    ''' or 500 are stored, while 0, negatives and 1000 or more are dropped without an exception,
    ''' leaving the previous width. And evaluates both comparisons, which costs nothing here.
    ''' </summary>
    <System.ComponentModel.Category("Centro")> _
    Public Property PointerCapWidth() As Integer
        Get
            Return CInt(cp.CapWidth())
        End Get
        Set(ByVal Value As Integer)
            If Value > 0 And Value < 1000 Then
                cp.CapWidth() = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses lp, so it always changes the linear pointer, even while the circular gauge is shown.
    ''' </summary>
    <System.ComponentModel.Category("Marcador")> _
    Public Property LinearPointerType() As Dundas.Gauges.WinControl.LinearPointerType
        Get
            Return lp.Type
        End Get
        Set(ByVal Value As Dundas.Gauges.WinControl.LinearPointerType)
            lp.Type() = Value
        End Set
    End Property

    ''' <summary>
    ''' CrearGauge sets the thermometer back colour to Color.Empty, so this reads Empty until a
    ''' colour is assigned.
    ''' </summary>
    <System.ComponentModel.Category("Marcador")> _
    Public Property ThermometerColor() As System.Drawing.Color
        Get
            Return lp.ThermometerBackColor()
        End Get
        Set(ByVal Value As System.Drawing.Color)
            lp.ThermometerBackColor() = Value
        End Set
    End Property
    ''' <summary>
    ''' Bulb size of the linear pointer's thermometer, through lp.
    ''' </summary>
    <System.ComponentModel.Category("Marcador")> _
    Public Property ThermometerBulbSize() As Integer
        Get
            Return lp.ThermometerBulbSize()
        End Get
        Set(ByVal Value As Integer)
            lp.ThermometerBulbSize() = Value
        End Set
    End Property


    ''' <summary>
    ''' n is the single NumericIndicator and is not an alias. Its settings survive TipoMedidor
    ''' switches and apply in both modes.
    ''' </summary>
    <System.ComponentModel.Category("Indicador numérico")> _
    Public Property IndicatorVisible() As Boolean
        Get
            Return n.Visible
        End Get
        Set(ByVal Value As Boolean)
            n.Visible() = Value
        End Set
    End Property

    ''' <summary>
    ''' Display style of the readout; CrearGauge starts it as Mechanical.
    ''' </summary>
    <System.ComponentModel.Category("Indicador numérico")> _
    Public Property IndicatorStyle() As Dundas.Gauges.WinControl.NumericIndicatorStyle
        Get
            Return n.Style
        End Get
        Set(ByVal Value As Dundas.Gauges.WinControl.NumericIndicatorStyle)
            n.Style() = Value
        End Set
    End Property

    ''' <summary>
    ''' Starts True in CrearGauge.
    ''' </summary>
    <System.ComponentModel.Category("Indicador numérico")> _
    Public Property IndicatorShowDecimalPoint() As Boolean
        Get
            Return n.ShowDecimalPoint
        End Get
        Set(ByVal Value As Boolean)
            n.ShowDecimalPoint = Value
        End Set
    End Property
    ''' <summary>
    ''' IndicatorDecimals and IndicatorDigits are passed straight to the indicator without range
    ''' checks here.
    ''' </summary>
    <System.ComponentModel.Category("Indicador numérico")> _
    Public Property IndicatorDecimals() As Integer
        Get
            Return n.Decimals
        End Get
        Set(ByVal Value As Integer)
            n.Decimals() = Value
        End Set
    End Property

    <System.ComponentModel.Category("Indicador numérico")> _
    Public Property IndicatorDigits() As Integer
        Get
            Return n.Digits
        End Get
        Set(ByVal Value As Integer)
            n.Digits() = Value
        End Set
    End Property

    ''' <summary>
    ''' Colour of the integer digits of the readout.
    ''' </summary>
    <System.ComponentModel.Category("Indicador numérico")> _
    Public Property IndicatorDigitColor() As System.Drawing.Color
        Get
            Return n.DigitColor()
        End Get
        Set(ByVal Value As System.Drawing.Color)
            n.DigitColor() = Value
        End Set
    End Property


    ''' <summary>
    ''' Colour of the decimal digits. It starts equal to the digit colour.
    ''' </summary>
    <System.ComponentModel.Category("Indicador numérico")> _
    Public Property IndicatorDecimalColor() As System.Drawing.Color
        Get
            Return n.DecimalColor()
        End Get
        Set(ByVal Value As System.Drawing.Color)
            n.DecimalColor() = Value
        End Set
    End Property

    ''' <summary>
    ''' Start of the readout's background gradient (Silver by default). IndicatorBackColor2 is the
    ''' end (Gainsboro by default).
    ''' </summary>
    <System.ComponentModel.Category("Indicador numérico")> _
    Public Property IndicatorBackColor1() As System.Drawing.Color
        Get
            Return n.BackColor()
        End Get
        Set(ByVal Value As System.Drawing.Color)
            n.BackColor() = Value
        End Set
    End Property
    <System.ComponentModel.Category("Indicador numérico")> _
    Public Property IndicatorBackColor2() As System.Drawing.Color
        Get
            Return n.BackGradientEndColor()
        End Get
        Set(ByVal Value As System.Drawing.Color)
            n.BackGradientEndColor() = Value
        End Set
    End Property
    ''' <summary>
    ''' Blend type for the readout's background.
    ''' </summary>
    <System.ComponentModel.Category("Indicador numérico")> _
    Public Property IndicatorGradientType() As Dundas.Gauges.WinControl.GradientType
        Get
            Return n.BackGradientType()
        End Get
        Set(ByVal Value As Dundas.Gauges.WinControl.GradientType)
            n.BackGradientType() = Value
        End Set
    End Property
    ''' <summary>
    ''' Hatch pattern of the readout's background.
    ''' </summary>
    <System.ComponentModel.Category("Indicador numérico")> _
    Public Property IndicatorHatchStyle() As Dundas.Gauges.WinControl.GaugeHatchStyle
        Get
            Return n.BackHatchStyle()
        End Get
        Set(ByVal Value As Dundas.Gauges.WinControl.GaugeHatchStyle)
            n.BackHatchStyle() = Value
        End Set
    End Property
    ''' <summary>
    ''' Border colour of the readout, Black by default.
    ''' </summary>
    <System.ComponentModel.Category("Indicador numérico")> _
    Public Property IndicatorBorderColor() As System.Drawing.Color
        Get
            Return n.BorderColor()
        End Get
        Set(ByVal Value As System.Drawing.Color)
            n.BorderColor() = Value
        End Set
    End Property

    ''' <summary>
    ''' Builds the whole element tree in code. It leaves the container inside BeginInit with layout
    ''' suspended, and the constructor closes both, so it must not be called on its own. Each
    ''' element is configured before it is added, and the order of the Add calls sets the indexes
    ''' that the constructor and TipoMedidor read.
    ''' </summary>
    Private Sub CrearGauge()
        Me.GaugeContainer1 = New Dundas.Gauges.WinControl.GaugeContainer
        DirectCast(Me.GaugeContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()

        Dim CircularGauge2 As CircularGauge = New CircularGauge
        Dim CircularPointer2 As CircularPointer = New CircularPointer
        Dim CircularRange1 As CircularRange = New CircularRange
        Dim CircularRange2 As CircularRange = New CircularRange
        Dim CircularRange3 As CircularRange = New CircularRange
        Dim CircularScale2 As CircularScale = New CircularScale
        Dim LinearGauge2 As LinearGauge = New LinearGauge
        Dim LinearPointer2 As LinearPointer = New LinearPointer
        Dim LinearRange4 As LinearRange = New LinearRange
        Dim LinearRange5 As LinearRange = New LinearRange
        Dim LinearRange6 As LinearRange = New LinearRange
        Dim LinearScale2 As LinearScale = New LinearScale
        Dim NumericIndicator2 As NumericIndicator = New NumericIndicator
        Dim InputValue1 As InputValue = New InputValue

        'GaugeContainer1
        'Fondo del Gauge, se puede cambiar el AutoLayout
        Me.GaugeContainer1.AllowDrop = True

        ' With AutoLayout off, the gauges keep the Location and Size assigned below. Both get
        ' Location 0,0 and Size 100 by 100, so they cover the same area, and TipoMedidor shows
        ' only one of them.
        Me.GaugeContainer1.AutoLayout = False
        ' The container's own back frame uses style None. b never points here, so the back frame
        ' properties never reach these settings.
        Me.GaugeContainer1.BackFrame.BackColor = System.Drawing.Color.FromArgb((CType((5), Byte)), (CType((100), Byte)), (CType((146), Byte)))
        Me.GaugeContainer1.BackFrame.BackGradientEndColor = System.Drawing.Color.FromArgb((CType((26), Byte)), (CType((59), Byte)), (CType((105), Byte)))
        Me.GaugeContainer1.BackFrame.FrameWidth = 5
        Me.GaugeContainer1.BackFrame.Shape = Dundas.Gauges.WinControl.BackFrameShape.Rectangular
        Me.GaugeContainer1.BackFrame.Style = Dundas.Gauges.WinControl.BackFrameStyle.None
        'La configuración es sobre como está compuesto el Gauge

        'CircularGauge2

        CircularGauge2.BackFrame.BackColor = System.Drawing.Color.FromArgb((CType((5), Byte)), (CType((100), Byte)), (CType((146), Byte)))
        ' Same two colours as the container's frame, so the circular gauge's gradient matches its
        ' surroundings.
        CircularGauge2.BackFrame.BackGradientEndColor = System.Drawing.Color.FromArgb((CType((26), Byte)), (CType((59), Byte)), (CType((105), Byte)))
        CircularGauge2.BackFrame.FrameWidth = 5
        ' Starting values that BackFrameShape and BackFrameStyle report in circular mode.
        CircularGauge2.BackFrame.Shape = Dundas.Gauges.WinControl.BackFrameShape.Circular
        CircularGauge2.BackFrame.Style = Dundas.Gauges.WinControl.BackFrameStyle.Edged
        CircularGauge2.Location.X = 0
        CircularGauge2.Location.Y = 0
        ' This name is also the Parent value given to the numeric indicator below, so renaming the
        ' gauge would need the same change there.
        CircularGauge2.Name = "Default"
        ' 50 is half of the 100 set later for the gauge's width and height.
        CircularGauge2.PivotPoint.X = 50
        CircularGauge2.PivotPoint.Y = 50


        '   CircularPointer2

        CircularPointer2.CapWidth = 45
        ' The ! suffix makes this a Single literal.
        CircularPointer2.DistanceFromScale = -4.0!
        CircularPointer2.FillGradientEndColor = System.Drawing.Color.FromArgb((CType((26), Byte)), (CType((59), Byte)), (CType((105), Byte)))
        CircularPointer2.FillGradientType = Dundas.Gauges.WinControl.GradientType.None
        CircularPointer2.Name = "Default"
        CircularPointer2.NeedleStyle = Dundas.Gauges.WinControl.NeedleStyle.Style4
        'El Pointer es el indicador circular

        'CircularGauge2.Pointers

        CircularGauge2.Pointers.Add(CircularPointer2)

        'CircularRange1

        CircularRange1.BorderStyle = Dundas.Gauges.WinControl.GaugeDashStyle.Solid
        ' Rango1 runs 0 to 30 and Rango2 runs 30 to 70, so the end of one equals the start of the
        ' next.
        CircularRange1.EndValue = 30.0#
        CircularRange1.EndWidth = 15
        CircularRange1.FillGradientEndColor = System.Drawing.Color.FromArgb((CType((255), Byte)), (CType((255), Byte)), (CType((128), Byte)))
        CircularRange1.Name = "Rango1"
        CircularRange1.StartValue = 0.0#
        'El rango define el color del indicador circular en el indicador circular

        'CircularRange2

        CircularRange2.BorderStyle = Dundas.Gauges.WinControl.GaugeDashStyle.Solid
        CircularRange2.EndValue = 70.0#
        CircularRange2.EndWidth = 15
        ' Each later range's fill colour repeats the previous range's gradient end colour, so
        ' neighbouring bands share a colour where they meet.
        CircularRange2.FillColor = System.Drawing.Color.FromArgb((CType((255), Byte)), (CType((255), Byte)), (CType((128), Byte)))
        CircularRange2.FillGradientEndColor = System.Drawing.Color.FromArgb((CType((255), Byte)), (CType((192), Byte)), (CType((128), Byte)))
        CircularRange2.Name = "Rango2"
        CircularRange2.StartValue = 30.0#

        'CircularRange3

        CircularRange3.BorderStyle = Dundas.Gauges.WinControl.GaugeDashStyle.Solid
        ' Only width and colour are set here, with no StartValue or EndValue.
        CircularRange3.EndWidth = 15
        CircularRange3.FillColor = System.Drawing.Color.FromArgb((CType((255), Byte)), (CType((192), Byte)), (CType((128), Byte)))
        CircularRange3.Name = "Rango3"

        'CircularGauge2.Ranges

        CircularGauge2.Ranges.Add(CircularRange1)
        CircularGauge2.Ranges.Add(CircularRange2)
        CircularGauge2.Ranges.Add(CircularRange3)

        'CircularScale2

        CircularScale2.BorderColor = System.Drawing.Color.White
        CircularScale2.BorderWidth = 1
        CircularScale2.FillColor = System.Drawing.Color.White
        CircularScale2.LabelStyle.TextColor = System.Drawing.Color.White

        CircularScale2.MajorTickMark.FillColor = System.Drawing.Color.White
        CircularScale2.MajorTickMark.Shape = Dundas.Gauges.WinControl.MarkerStyle.Triangle
        CircularScale2.MajorTickMark.Width = 4
        CircularScale2.MinorTickMark.FillColor = System.Drawing.Color.White
        CircularScale2.MinorTickMark.Width = 2
        CircularScale2.Name = "Default"
        ' Together with StartAngle 60 and SweepAngle 240, these are the values the Radius,
        ' StartAngle and Angle properties start from.
        CircularScale2.Radius = 36
        CircularScale2.StartAngle = 60
        CircularScale2.SweepAngle = 240

        CircularScale2.Width = 8


        'CircularGauge2.Scales

        CircularGauge2.Scales.Add(CircularScale2)
        CircularGauge2.Size.Height = 100
        CircularGauge2.Size.Width = 100
        ' The only circular gauge, so it is index 0 for the constructor's lookup.
        Me.GaugeContainer1.CircularGauges.Add(CircularGauge2)


        'GaugeContainer1.Controls

        Me.GaugeContainer1.Dock = System.Windows.Forms.DockStyle.Fill


        '   LinearGauge2

        LinearGauge2.BackFrame.Shape = Dundas.Gauges.WinControl.BackFrameShape.Rectangular
        LinearGauge2.BackFrame.Style = Dundas.Gauges.WinControl.BackFrameStyle.Edged
        LinearGauge2.Location.X = 0
        LinearGauge2.Location.Y = 0
        ' Named differently from the circular gauge, so the indicator's Parent of "Default" does
        ' not match this gauge.
        LinearGauge2.Name = "Lineal"
        LinearPointer2.Name = "Default"
        ' Starts as Empty, which is what ThermometerColor returns until it is assigned.
        LinearPointer2.ThermometerBackColor = System.Drawing.Color.Empty
        LinearPointer2.ThermometerBackGradientEndColor = System.Drawing.Color.Empty


        '   LinearGauge2.Pointers

        LinearGauge2.Pointers.Add(LinearPointer2)

        '   LinearRange4

        LinearRange4.Name = "Default"

        '   LinearRange5

        LinearRange5.Name = "Range1"

        '   LinearRange6

        LinearRange6.Name = "Range2"

        '   LinearGauge2.Ranges

        LinearGauge2.Ranges.Add(LinearRange4)
        ' After these Add calls, index 0 is named Default, index 1 Range1 and index 2 Range2. The
        ' Range1 to Range3 properties reach them by index, not by name.
        LinearGauge2.Ranges.Add(LinearRange5)
        LinearGauge2.Ranges.Add(LinearRange6)

        '   LinearScale2

        LinearScale2.Name = "Default"

        '   LinearGauge2.Scales


        LinearGauge2.Scales.Add(LinearScale2)

        ' Same size and location as the circular gauge, so the two overlap exactly.
        LinearGauge2.Size.Height = 100
        LinearGauge2.Size.Width = 100

        ' Hidden at first, matching the circular type that the constructor selects. TipoMedidor
        ' toggles it from then on.
        LinearGauge2.Visible = False

        'GaugeContainer1.LinearGauges

        Me.GaugeContainer1.LinearGauges.Add(LinearGauge2)

        'GaugeContainer1


        Me.GaugeContainer1.Location = New System.Drawing.Point(0, 25)

        ' The Location set above and the Size below give way to Dock Fill once the container is
        ' added to this control.
        Me.GaugeContainer1.Name = "GaugeContainer1"

        'NumericIndicator2


        NumericIndicator2.BackColor = System.Drawing.Color.Silver
        NumericIndicator2.BackGradientEndColor = System.Drawing.Color.Gainsboro
        NumericIndicator2.BorderColor = System.Drawing.Color.Black
        ' The decimal and digit colours start as the same value.
        NumericIndicator2.DecimalColor = System.Drawing.Color.FromArgb((CType((26), Byte)), (CType((59), Byte)), (CType((105), Byte)))
        NumericIndicator2.DigitColor = System.Drawing.Color.FromArgb((CType((26), Byte)), (CType((59), Byte)), (CType((105), Byte)))
        ' The four-argument FromArgb overload takes alpha as its first argument.
        NumericIndicator2.LedDimColor = System.Drawing.Color.FromArgb((CType((20), Byte)), (CType((0), Byte)), (CType((0), Byte)), (CType((0), Byte)))
        NumericIndicator2.Location.X = 30
        NumericIndicator2.Location.Y = 72
        NumericIndicator2.Name = "NumericIndicator1"
        ' Attaches the indicator by name to the element called "Default", which in this method is
        ' the circular gauge.
        NumericIndicator2.Parent = "Default"
        NumericIndicator2.ShadowOffset = 2
        NumericIndicator2.ShowDecimalPoint = True
        NumericIndicator2.Size.Height = 10
        NumericIndicator2.Size.Width = 40
        ' Initial style, reported by IndicatorStyle until it is changed.
        NumericIndicator2.Style = Dundas.Gauges.WinControl.NumericIndicatorStyle.Mechanical
        ' Shown until Valor is first assigned. The pointers keep their own default value until
        ' then, so the readout and the needle can differ before that first write.
        NumericIndicator2.Value = 46.28


        'GaugeContainer1.NumericIndicators

        Me.GaugeContainer1.NumericIndicators.Add(NumericIndicator2)


        ' Overridden by docking once the container joins this control, whose own size the
        ' constructor sets to 367 by 225.
        Me.GaugeContainer1.Size = New System.Drawing.Size(367, 200)
        Me.GaugeContainer1.TabIndex = 0


        'GaugeContainer1.Values

        InputValue1.Name = "Default"
        Me.GaugeContainer1.Values.Add(InputValue1)

    End Sub

    ''' <summary>
    ''' Forwards the container's mouse presses unchanged, so handlers receive the container as
    ''' sender and the original button and coordinates.
    ''' </summary>
    Private Sub GaugeContainer1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GaugeContainer1.MouseDown
        RaiseEvent GCMouseDown(sender, e)

    End Sub


End Class
End Namespace
