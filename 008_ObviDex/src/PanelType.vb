Imports Sydadex.Sql
Imports System.Runtime.CompilerServices
Imports ValmeZo

''' <summary>
''' How a panel shows its query: a chart of some kind, a table, a map, a gauge, a date range or a
''' scheduler. The series types (Bar, Area, Line...) are also what a chart's column may be drawn as.
''' </summary>
Public Enum PanelType
    Tabla
    TablaDinamica
    DataGrid
    PivotGrid
    Columnas
    ColumnasApiladas
    ColumnasApiladasAbsolutas
    ColumnasImbricadas
    ColumnasImbricadasApiladas
    ColumnasImbricadasApiladasAbsolutas
    Areas
    AreasApiladas
    AreasApiladasAbsolutas
    SplineAreas
    SplineAreasApiladas
    SplineAreasApiladasAbsolutas
    Escalera
    Lineas
    Spline
    Puntual
    LineasEscalonadas
    Tarta
    TartaExplotada
    Donut
    Burbuja
    Punto
    Embudo
    Curvas
    Velas
    Bar
    Area
    SplineArea
    StepArea
    Line
    StepLine
    Shapes
    Circles
    TreeMap
    Velocimetro
    VelocimetroMedio
    VelocimetroCuarto
    DateRange
    Scheduler
End Enum

''' <summary>
''' The families of panel types, one a button of the ribbon.
''' </summary>
Public Enum PanelSuperType
    Tabla
    GráficoBarras
    GráficoÁreas
    GráficoLineas
    GráficoCircular
    GráficoDispersión
    VisualizacionAvanzada
    Table = Tabla
End Enum

''' <summary>
''' The arc a gauge is drawn on, in degrees from the top.
''' </summary>
Public Class AngulosVelocimetro
    Public Property StartAngle As Double
    Public Property EndAngle As Double
End Class

Public Module ExtensionesDePanelType

    <Extension>
    Public Function SuperType(type As PanelType) As PanelSuperType
        Select Case type
            Case PanelType.Tabla, PanelType.TablaDinamica, PanelType.DataGrid, PanelType.PivotGrid
                Return PanelSuperType.Tabla
            Case PanelType.Columnas To PanelType.ColumnasImbricadasApiladasAbsolutas, PanelType.Bar
                Return PanelSuperType.GráficoBarras
            Case PanelType.Areas To PanelType.SplineAreasApiladasAbsolutas, PanelType.Escalera, PanelType.Area, PanelType.SplineArea, PanelType.StepArea
                Return PanelSuperType.GráficoÁreas
            Case PanelType.Lineas, PanelType.Spline, PanelType.LineasEscalonadas, PanelType.Curvas, PanelType.Velas, PanelType.Line, PanelType.StepLine
                Return PanelSuperType.GráficoLineas
            Case PanelType.Tarta, PanelType.TartaExplotada, PanelType.Donut, PanelType.Embudo
                Return PanelSuperType.GráficoCircular
            Case PanelType.Puntual, PanelType.Burbuja, PanelType.Punto
                Return PanelSuperType.GráficoDispersión
            Case Else
                Return PanelSuperType.VisualizacionAvanzada
        End Select
    End Function

    ''' <summary>
    ''' The type a family's button shows before one of its types has been chosen.
    ''' </summary>
    <Extension>
    Public Function DefaultPanelType(superType As PanelSuperType) As PanelType
        Select Case superType
            Case PanelSuperType.Tabla : Return PanelType.Tabla
            Case PanelSuperType.GráficoBarras : Return PanelType.Columnas
            Case PanelSuperType.GráficoÁreas : Return PanelType.Areas
            Case PanelSuperType.GráficoLineas : Return PanelType.Lineas
            Case PanelSuperType.GráficoCircular : Return PanelType.Tarta
            Case PanelSuperType.GráficoDispersión : Return PanelType.Punto
            Case Else : Return PanelType.Shapes
        End Select
    End Function

    <Extension>
    Public Function EsGrafico(type As PanelType) As Boolean
        Return (type >= PanelType.Columnas AndAlso type <= PanelType.StepLine)
    End Function

    ''' <summary>
    ''' Whether the chart may draw its dimensions swapped: any chart with axes, not a pie, donut
    ''' or funnel.
    ''' </summary>
    <Extension>
    Public Function PermiteIntercambiarArgumentos(type As PanelType) As Boolean
        Return type.EsGrafico AndAlso type.SuperType <> PanelSuperType.GráficoCircular
    End Function

    <Extension>
    Public Function EsTabla(type As PanelType) As Boolean
        Return type.SuperType = PanelSuperType.Tabla
    End Function

    <Extension>
    Public Function EsMapa(type As PanelType) As Boolean
        Return type = PanelType.Shapes OrElse type = PanelType.Circles OrElse type = PanelType.TreeMap
    End Function

    <Extension>
    Public Function EsVelocimetro(type As PanelType) As Boolean
        Return type >= PanelType.Velocimetro AndAlso type <= PanelType.VelocimetroCuarto
    End Function

    ''' <summary>
    ''' The arc of a gauge type: a whole dial, a half or a quarter. Nothing for other types.
    ''' </summary>
    <Extension>
    Public Function FormaVelocimetro(type As PanelType) As AngulosVelocimetro
        Select Case type
            Case PanelType.Velocimetro : Return New AngulosVelocimetro With {.StartAngle = -150, .EndAngle = 150}
            Case PanelType.VelocimetroMedio : Return New AngulosVelocimetro With {.StartAngle = -90, .EndAngle = 90}
            Case PanelType.VelocimetroCuarto : Return New AngulosVelocimetro With {.StartAngle = -45, .EndAngle = 45}
            Case Else : Return Nothing
        End Select
    End Function

End Module

''' <summary>
''' The series a date-range panel draws under its range selector.
''' </summary>
Public Enum RangeChartType
    Area
    Bar
    Line
End Enum

Public Enum SchedulerViewType
    Day
    WorkWeek
    Week
    FullWeek
    Month
    Timeline
End Enum

''' <summary>
''' Whether a scheduler panel shows every appointment or those of the selected date.
''' </summary>
Public Enum SchedulerRepresentationMode
    All
    SingleDate
End Enum

<SDL("SCHEDULER PROPERTIES")>
Public Class SchedulerProperties
    Public Property View As SchedulerViewType = SchedulerViewType.Month
    Public Property RepresentationMode As SchedulerRepresentationMode = SchedulerRepresentationMode.All
End Class

''' <summary>
''' Where a pivot table puts the totals of its rows or columns.
''' </summary>
Public Enum PivotTableRowTotalsLocation
    Far
    Near
    Tree
End Enum

Public Enum PivotTableColumnTotalsLocation
    Far
    Near
End Enum

''' <summary>
''' How a data-input column takes its values: typed in a cell linked to the column, or chosen from
''' the result of another query.
''' </summary>
Public Enum ColumnDataInputType
    <Description("Linked to the column")> LinkedToColumn
    <Description("Result of another query")> ResultadoDeOtraConsulta
End Enum

''' <summary>
''' What a dashboard is saved as: its document, or a program that opens it.
''' </summary>
Public Enum SaveMode
    Dashboard
    Exe
End Enum
