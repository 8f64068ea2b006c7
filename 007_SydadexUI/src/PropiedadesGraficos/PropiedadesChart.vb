' Exposes chart appearance settings to a property grid, grouped by Category, and keeps each value
' in a PropiedadesGrafico built from the Propiedades passed to a constructor. One constructor
' binds a whole Chart plus its main ChartArea, and the other binds only a ChartArea. For that
' reason the legend and Fondo setters test Chart for Nothing, while the Apariencia and Fondo
' gráfico setters write to Area unconditionally. Both constructors assign every field before
' calling Reset, so Reset runs with Chart, Area and Prop already in place. Hatch and gradient
' settings, both for the chart and for the area, are kept mutually exclusive by their setters.
Imports System.ComponentModel
Imports System.Windows.Forms.DataVisualization
Imports System.Windows.Forms.DataVisualization.Charting
Imports Sydadex.BI
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Recursos
Imports System.Drawing

Namespace PropiedadesGraficos

    ''' <summary>
    ''' Property grid adapter for the chart's legend, whole-chart background and main chart area.
    ''' Every setter writes the value to Prop first and then to the live control, if there is
    ''' one, so the stored settings and the display change together.
    ''' </summary>
    Friend Class PropiedadesChart
        Inherits PropiedadesParteGrafico

        ''' <summary>
        ''' Every getter reads from here and never from a control, so the grid shows the stored
        ''' setting even when no Chart is bound or no legend exists.
        ''' </summary>
        Private Prop As PropiedadesGrafico

        ''' <summary>
        ''' Left Nothing by the ChartArea-only constructor; every legend and Fondo setter checks it
        ''' before touching the control.
        ''' </summary>
        Private Chart As Chart
        ''' <summary>
        ''' Written by every Apariencia and Fondo gráfico setter with no Nothing check, so those
        ''' setters need a constructor that received a non-Nothing area.
        ''' </summary>
        Private Area As ChartArea

        ''' <summary>
        ''' c may be Nothing, in which case the legend and Fondo setters only update Prop.
        ''' </summary>
        Public Sub New(ByVal c As Chart, ByVal AreaPrincipal As ChartArea, ByVal miProps As Propiedades)
            Chart = c
            Area = AreaPrincipal
            Prop = New PropiedadesGrafico(miProps)
            Reset()
        End Sub

#Region "Leyenda"

        <Category("Leyenda")> _
        Public Property ShowLegend() As Boolean
            Get
                Return Prop.ShowLegend
            End Get
            Set(ByVal value As Boolean)
                Prop.ShowLegend = value
                ' A legend is created only when the option is turned on and the chart has none. It
                ' is named "leyenda" and seeded from the four stored legend settings, so it
                ' matches what the grid already shows. If a legend exists, turning the option on
                ' leaves it untouched.
                If Chart IsNot Nothing AndAlso value AndAlso Chart.Legends.Count = 0 Then
                    Dim nuevaLeyenda As Legend = Chart.Legends.Add("leyenda")
                    nuevaLeyenda.BackColor = Prop.LegendBackColor
                    nuevaLeyenda.Alignment = Prop.LegendAlignment
                    nuevaLeyenda.Docking = Prop.LegendPosition
                    nuevaLeyenda.LegendStyle = Prop.LegendStyle
                ElseIf Chart IsNot Nothing AndAlso Not value Then
                    Chart.Legends.Clear()
                End If
            End Set
        End Property

        <Category("Leyenda")> _
        Public Property LegendBackColor() As Color
            Get
                Return Prop.LegendBackColor
            End Get
            Set(ByVal value As Color)
                Prop.LegendBackColor = value
                ' Only the first legend is restyled; with no legend the value waits in Prop until
                ' ShowLegend builds a legend from it.
                If Chart IsNot Nothing AndAlso Chart.Legends.Count > 0 Then
                    Chart.Legends.First.BackColor = value
                End If
            End Set
        End Property

        <Category("Leyenda")> _
        Public Property LegendAlignment() As StringAlignment
            Get
                Return Prop.LegendAlignment
            End Get
            Set(ByVal value As StringAlignment)
                Prop.LegendAlignment = value
                ' Same rule as LegendBackColor: the first legend gets the value if there is one,
                ' otherwise it is only stored.
                If Chart IsNot Nothing AndAlso Chart.Legends.Count > 0 Then
                    Chart.Legends.First.Alignment = value
                End If
            End Set
        End Property

        <Category("Leyenda")> _
        Public Property LegendPosition() As Docking
            Get
                Return Prop.LegendPosition
            End Get
            Set(ByVal value As Docking)
                Prop.LegendPosition = value
                If Chart IsNot Nothing AndAlso Chart.Legends.Count > 0 Then
                    Chart.Legends.First.Docking = value
                End If
            End Set
        End Property

        <Category("Leyenda")> _
        Public Property LegendStyle() As LegendStyle
            Get
                Return Prop.LegendStyle
            End Get
            Set(ByVal value As LegendStyle)
                Prop.LegendStyle = value
                If Chart IsNot Nothing AndAlso Chart.Legends.Count > 0 Then
                    Chart.Legends.First.LegendStyle = value
                End If
            End Set
        End Property

#End Region

#Region "Fondo"

        <Category("Fondo")> _
        Public Property BackColor() As Color
            Get
                Return Prop.BackColor
            End Get
            Set(ByVal value As Color)
                Prop.BackColor = value
                If Chart IsNot Nothing Then Chart.BackColor = value
            End Set
        End Property

        <Category("Fondo")> _
        Public Property BackColor2() As Color
            Get
                Return Prop.BackColor2
            End Get
            Set(ByVal value As Color)
                Prop.BackColor2 = value
                ' Second colour of the whole chart background, which the control combines with
                ' BackColor for the gradient or hatch styles below.
                If Chart IsNot Nothing Then Chart.BackSecondaryColor = value
            End Set
        End Property

        <Category("Fondo")> _
        Public Property BackHatchStyle() As ChartHatchStyle
            Get
                Return Prop.BackHatchStyle
            End Get
            Set(ByVal value As ChartHatchStyle)
                Prop.BackHatchStyle = value
                If Chart IsNot Nothing Then Chart.BackHatchStyle = value
                ' A hatch and a gradient are not kept together, and the reset goes through the
                ' property so Prop and the chart both change. Example: setting Cross stores Cross,
                ' then BackGradientStyle = None stores None; that nested setter sees None and does
                ' not call back, so the two setters cannot loop.
                If value <> ChartHatchStyle.None Then
                    BackGradientStyle = GradientStyle.None
                End If
            End Set
        End Property

        <Category("Fondo")> _
        Public Property BackGradientStyle() As GradientStyle
            Get
                Return Prop.BackGradientStyle
            End Get
            Set(ByVal value As GradientStyle)
                Prop.BackGradientStyle = value
                If Chart IsNot Nothing Then Chart.BackGradientStyle = value
                ' Mirror of the hatch rule; a gradient of None leaves the hatch as it is.
                If value <> GradientStyle.None Then
                    BackHatchStyle = ChartHatchStyle.None
                End If
            End Set
        End Property

#End Region


        ''' <summary>
        ''' With this constructor Chart stays Nothing, so the legend and Fondo properties are kept
        ''' in Prop alone and only the Area properties reach a control.
        ''' </summary>
        Public Sub New(ByVal a As ChartArea, ByVal miProps As Propiedades)
            Area = a
            Prop = New PropiedadesGrafico(miProps)
            Reset()
        End Sub

#Region "Apariencia"

        <Category("Apariencia")> _
        Public Property Area3DEnabled() As Boolean
            Get
                Return Prop.Area3DEnabled
            End Get
            Set(ByVal value As Boolean)
                Prop.Area3DEnabled = value
                Area.Area3DStyle.Enable3D = value
            End Set
        End Property

        <Category("Apariencia")> _
        Public Property Area3DPerspective() As Integer
            Get
                Return Prop.Area3DPerspective
            End Get
            Set(ByVal value As Integer)
                Prop.Area3DPerspective = value
                Area.Area3DStyle.Perspective = value
            End Set
        End Property

        <Category("Apariencia")> _
        Public Property Area3DLight() As LightStyle
            Get
                Return Prop.Area3DLight
            End Get
            Set(ByVal value As LightStyle)
                Prop.Area3DLight = value
                Area.Area3DStyle.LightStyle = value
            End Set
        End Property

#End Region

#Region "Fondo gráfico"

        <Category("Fondo gráfico")> _
        Public Property BackChartColor() As Color
            Get
                Return Prop.BackChartColor
            End Get
            Set(ByVal value As Color)
                Prop.BackChartColor = value
                ' The Fondo gráfico properties style the plotting area (Area), whereas BackColor
                ' and the other Fondo properties style the whole chart control.
                Area.BackColor = value
            End Set
        End Property

        <Category("Fondo gráfico")> _
        Public Property BackChartColor2() As Color
            Get
                Return Prop.BackChartColor2
            End Get
            Set(ByVal value As Color)
                Prop.BackChartColor2 = value
                Area.BackSecondaryColor = value
            End Set
        End Property

        <Category("Fondo gráfico")> _
        Public Property ShadowColor() As Color
            Get
                Return Prop.ShadowColor
            End Get
            Set(ByVal value As Color)
                Prop.ShadowColor = value
                Area.ShadowColor = value
            End Set
        End Property

        <Category("Fondo gráfico")> _
        Public Property ShadowOffset() As Integer
            Get
                Return Prop.ShadowOffset
            End Get
            Set(ByVal value As Integer)
                Prop.ShadowOffset = value
                Area.ShadowOffset = value
            End Set
        End Property

        <Category("Fondo gráfico")> _
        Public Property BackChartHatchStyle() As ChartHatchStyle
            Get
                Return Prop.BackChartHatchStyle
            End Get
            Set(ByVal value As ChartHatchStyle)
                Prop.BackChartHatchStyle = value
                Area.BackHatchStyle = value
                ' Same hatch/gradient exclusion as for the chart background, applied to the area;
                ' the nested call passes None, so it stops there.
                If value <> ChartHatchStyle.None Then BackChartGradientStyle = GradientStyle.None
            End Set
        End Property

        <Category("Fondo gráfico")> _
        Public Property BackChartGradientStyle() As GradientStyle
            Get
                Return Prop.BackChartGradientStyle
            End Get
            Set(ByVal value As GradientStyle)
                Prop.BackChartGradientStyle = value
                Area.BackGradientStyle = value
                ' Mirror of BackChartHatchStyle; a gradient of None leaves the area hatch
                ' unchanged.
                If value <> GradientStyle.None Then BackChartHatchStyle = ChartHatchStyle.None
            End Set
        End Property

#End Region

    End Class

End Namespace
