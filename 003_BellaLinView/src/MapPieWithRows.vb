Imports ValmeZo
Imports BellaLin.Models
Imports System.Data
Imports DevExpress.Xpf.Map

''' <summary>
''' Clase que contiene las piezas de la tarta del mapa, el porcentaje al que se dibuja
''' y los rows con la información de cada cosa.
''' </summary>
Public Class MapPieWithRows
    Inherits MapPie

    Public Const SegmentIndicatorAttributteName As String = "Indicator"
    Private ReadOnly _Rows As New List(Of DataRow)
    Private ReadOnly BaseSizeCalc As Double
    Private ReadOnly MapView As MapView

    Public ReadOnly Property Rows As IEnumerable(Of DataRow)
        Get
            Return _Rows.AsEnumerable()
        End Get
    End Property

    Public Sub New(coordinate As Coordinate, id As String, baseSizeCalc As Double, mapView As MapView)
        Me.BaseSizeCalc = baseSizeCalc
        ItemId = id
        Location = Location.Offset(coordinate.Longitude.Value, coordinate.Latitude.Value)
        Me.MapView = mapView
    End Sub

    ''' <summary>
    ''' Marker area grows in proportion to the value because the size is the square root. For
    ''' example, BaseSizeCalc 4 and total 100 give size 20. The minimum size is 10, and a NaN result
    ''' from a negative product also ends at 10.
    ''' </summary>
    Public Sub UpdateSize()
        If MapView.CircleProportionalSizeFromIndicator Then
            Dim total As Double = TotalValue
            ' The absolute value is used only for a negative ball. Any other negative total yields
            ' NaN and falls to the minimum size.
            If TieneBolaNegativa() Then
                total = Math.Abs(TotalValue)
            End If
            Dim proportionalSize As Double = Math.Sqrt(BaseSizeCalc * total)
            If Double.IsNaN(proportionalSize) Then
                proportionalSize = 0
            End If
            Me.Size = Math.Max(proportionalSize, MapView.MinItemSize)
        Else
            Me.Size = 35
        End If
    End Sub


    ''' <summary>
    ''' Si solo tiene una serie, damos el tooltip seguro.
    ''' </summary>
    Public Sub UpdateToolTipPatternFromSegments()
        ' Each segment must carry the Indicator attribute holding an SydadexQueryColumn. One
        ' segment shows only its value. Several segments show one line each with the argument, the
        ' value and the percentage to two decimals.
        If Segments.Count = 1 Then
            Dim columnaDeGrafico As SydadexQueryColumn = Segments.Single.Attributes(SegmentIndicatorAttributteName).Value
            Me.ToolTipPattern = $"%V0:{columnaDeGrafico.StringFormat}%"
        Else
            Dim segmentLines = Segments.Select(
                Function(segment)
                    Dim index As Integer = Segments.IndexOf(segment)
                    Dim columnaDeGrafico As SydadexQueryColumn = segment.Attributes(SegmentIndicatorAttributteName).Value
                    Return $"%A{index}%: %V{index}:{columnaDeGrafico.StringFormat}% (%VP{index}:P2%)"
                End Function)

            Me.ToolTipPattern = String.Join(vbCrLf, segmentLines)
        End If
    End Sub

    ''' <summary>
    ''' A negative ball has a total below zero and a first row with exactly two columns.
    ''' </summary>
    Private Function TieneBolaNegativa()
        Return TotalValue < 0 AndAlso Rows.FirstOrDefault IsNot Nothing AndAlso Rows.FirstOrDefault.ItemArray.Count = 2
    End Function

    Protected Overrides Sub ColorizeCore(colorizer As MapColorizer)
        ' A negative ball is painted only with the colorizer's second color, through a one-color
        ' key colorizer.
        If TieneBolaNegativa() AndAlso colorizer.Colors.Count > 1 Then
            Dim negativeBallColorizer As New KeyColorColorizer() With {.ItemKeyProvider = New IdItemKeyProvider()}
            negativeBallColorizer.Colors.Add(colorizer.Colors(1))
            MyBase.ColorizeCore(negativeBallColorizer)
        Else
            MyBase.ColorizeCore(colorizer)
        End If
    End Sub

    ''' <summary>
    ''' Añade el row al de la bola.
    ''' </summary>
    Public Sub AddRow(row As DataRow)
        _Rows.Add(row)
    End Sub

End Class
