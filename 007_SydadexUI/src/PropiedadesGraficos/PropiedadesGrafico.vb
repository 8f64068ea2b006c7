Imports System.Windows.Forms.DataVisualization.Charting
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Recursos
Imports Sydadex.UI.Comun

Namespace PropiedadesGraficos
    ''' <summary>
    ''' Formato de un gráfico (leyenda, fondos, sombra, 3D) guardado en la bolsa Propiedades, cada valor bajo
    ''' la clave de su propio nombre. PropiedadesChart lo aplica al gráfico; PegarFormatoSerie lo copia a
    ''' las propiedades homónimas de una serie.
    ''' </summary>
    Friend Class PropiedadesGrafico
        Inherits PropiedadesPanelBase

        ''' <summary>
        ''' Marks this format as the chart kind, as opposed to Tabla for PropiedadesGrid.
        ''' </summary>
        Public Overrides Function TipoPresentacion() As TiposPresentacion
            Return TiposPresentacion.Grafico
        End Function

        ''' <summary>
        ''' Hands the bag to the base class. Every property below reads and writes the bag by key on
        ''' each access, and this class keeps no copy of any value.
        ''' </summary>
        Public Sub New(ByVal p As Propiedades)
            MyBase.New(p)
        End Sub

        ''' <summary>
        ''' Booleans are stored in the Entero slot. Writing uses CInt, so True is stored as -1 and
        ''' False as 0. Reading uses CBool, so any nonzero value, such as a stored 1, reads as True.
        ''' </summary>
        Public Property ShowLegend() As Boolean
            Get
                Return CBool(Propiedades("ShowLegend").Entero)
            End Get
            Set(ByVal value As Boolean)
                Propiedades("ShowLegend").Entero = CInt(value)
            End Set
        End Property

        Public Property LegendBackColor() As Color
            Get
                Return Propiedades("LegendBackColor").Color
            End Get
            Set(ByVal value As Color)
                Propiedades("LegendBackColor").Color = value
            End Set
        End Property

        ''' <summary>
        ''' Enums are stored as their integer in the TipoDato slot and cast back on reading. For
        ''' example, StringAlignment.Far is stored as 2. The cast does not check the range, so an
        ''' integer that names no member comes back as that raw value.
        ''' </summary>
        Public Property LegendAlignment() As StringAlignment
            Get
                Return CType(Propiedades("LegendAlignment").TipoDato, StringAlignment)
            End Get
            Set(ByVal value As StringAlignment)
                Propiedades("LegendAlignment").TipoDato = CInt(value)
            End Set
        End Property

        ''' <summary>
        ''' Stored the same way as LegendAlignment: the Docking value as an integer under the key
        ''' "LegendPosition".
        ''' </summary>
        Public Property LegendPosition() As Docking
            Get
                Return CType(Propiedades("LegendPosition").TipoDato, Docking)
            End Get
            Set(ByVal value As Docking)
                Propiedades("LegendPosition").TipoDato = CInt(value)
            End Set
        End Property

        ''' <summary>
        ''' Stored the same way: the LegendStyle member as an integer under its own key.
        ''' </summary>
        Public Property LegendStyle() As LegendStyle
            Get
                Return CType(Propiedades("LegendStyle").TipoDato, LegendStyle)
            End Get
            Set(ByVal value As LegendStyle)
                Propiedades("LegendStyle").TipoDato = CInt(value)
            End Set
        End Property

        ''' <summary>
        ''' Each color has its own key, so BackColor, BackColor2, BackChartColor and BackChartColor2
        ''' are stored independently.
        ''' </summary>
        Public Property BackColor() As Color
            Get
                Return Propiedades("BackColor").Color
            End Get
            Set(ByVal value As Color)
                Propiedades("BackColor").Color = value
            End Set
        End Property

        Public Property BackColor2() As Color
            Get
                Return Propiedades("BackColor2").Color
            End Get
            Set(ByVal value As Color)
                Propiedades("BackColor2").Color = value
            End Set
        End Property

        Public Property BackChartColor2() As Color
            Get
                Return Propiedades("BackChartColor2").Color
            End Get
            Set(ByVal value As Color)
                Propiedades("BackChartColor2").Color = value
            End Set
        End Property

        ''' <summary>
        ''' Stored as an integer in TipoDato and cast back to ChartHatchStyle, with no range check.
        ''' </summary>
        Public Property BackHatchStyle() As ChartHatchStyle
            Get
                Return CType(Propiedades("BackHatchStyle").TipoDato, ChartHatchStyle)
            End Get
            Set(ByVal value As ChartHatchStyle)
                Propiedades("BackHatchStyle").TipoDato = CInt(value)
            End Set
        End Property

        ''' <summary>
        ''' Stored as an integer in TipoDato and cast back to GradientStyle on reading.
        ''' </summary>
        Public Property BackGradientStyle() As GradientStyle
            Get
                Return CType(Propiedades("BackGradientStyle").TipoDato, GradientStyle)
            End Get
            Set(ByVal value As GradientStyle)
                Propiedades("BackGradientStyle").TipoDato = CInt(value)
            End Set
        End Property

        Public Property BackChartColor() As Color
            Get
                Return Propiedades("BackChartColor").Color
            End Get
            Set(ByVal value As Color)
                Propiedades("BackChartColor").Color = value
            End Set
        End Property

        ''' <summary>
        ''' Uses a key separate from BackHatchStyle, so the two hatch settings never overwrite each
        ''' other.
        ''' </summary>
        Public Property BackChartHatchStyle() As ChartHatchStyle
            Get
                Return CType(Propiedades("BackChartHatchStyle").TipoDato, ChartHatchStyle)
            End Get
            Set(ByVal value As ChartHatchStyle)
                Propiedades("BackChartHatchStyle").TipoDato = CInt(value)
            End Set
        End Property

        Public Property BackChartGradientStyle() As GradientStyle
            Get
                Return CType(Propiedades("BackChartGradientStyle").TipoDato, GradientStyle)
            End Get
            Set(ByVal value As GradientStyle)
                Propiedades("BackChartGradientStyle").TipoDato = CInt(value)
            End Set
        End Property

        Public Property ShadowColor() As Color
            Get
                Return Propiedades("ShadowColor").Color
            End Get
            Set(ByVal value As Color)
                Propiedades("ShadowColor").Color = value
            End Set
        End Property

        ''' <summary>
        ''' Stored as a plain integer with no range check in this class.
        ''' </summary>
        Public Property ShadowOffset() As Integer
            Get
                Return Propiedades("ShadowOffset").Entero
            End Get
            Set(ByVal value As Integer)
                Propiedades("ShadowOffset").Entero = value
            End Set
        End Property

        ''' <summary>
        ''' Uses the same Boolean encoding as ShowLegend: -1 or 0 written, any nonzero read as True.
        ''' </summary>
        Public Property Area3DEnabled() As Boolean
            Get
                Return CBool(Propiedades("Area3DEnabled").Entero)
            End Get
            Set(ByVal value As Boolean)
                Propiedades("Area3DEnabled").Entero = CInt(value)
            End Set
        End Property

        ''' <summary>
        ''' Stored unchecked as a plain integer, like ShadowOffset.
        ''' </summary>
        Public Property Area3DPerspective() As Integer
            Get
                Return Propiedades("Area3DPerspective").Entero
            End Get
            Set(ByVal value As Integer)
                Propiedades("Area3DPerspective").Entero = value
            End Set
        End Property

        ''' <summary>
        ''' Stored as an integer in TipoDato and cast back to LightStyle on reading.
        ''' </summary>
        Public Property Area3DLight() As LightStyle
            Get
                Return CType(Propiedades("Area3DLight").TipoDato, LightStyle)
            End Get
            Set(ByVal value As LightStyle)
                Propiedades("Area3DLight").TipoDato = CInt(value)
            End Set
        End Property

        ''' <summary>Copia el formato a las propiedades de la serie que se llaman igual.</summary>
        Public Sub PegarFormatoSerie(ByVal serie As Object)
            ' A null series is rejected before any copying starts.
            If serie Is Nothing Then Throw New ArgumentNullException("serie")
            UIHelpers.CopiaPropiedadesHomonimas(serie, Me)
        End Sub
    End Class

    ''' <summary>Formato de una tabla: no guarda valores propios; el panel los toma de su plantilla.</summary>
    Friend Class PropiedadesGrid
        Inherits PropiedadesPanelBase

        Public Overrides Function TipoPresentacion() As TiposPresentacion
            Return TiposPresentacion.Tabla
        End Function

        ''' <summary>
        ''' Nothing is stored through this class itself; the bag is only passed to the base class.
        ''' </summary>
        Public Sub New(ByVal p As Propiedades)
            MyBase.New(p)
        End Sub
    End Class
End Namespace
