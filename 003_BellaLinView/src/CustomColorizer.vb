Imports DevExpress.Xpf.Map

''' <summary>
''' Colours the shapes of a map by ranges of their value: ShapeNumSteps equal ranges between the
''' panel's minimum and maximum, or those of the data when the panel sets none.
''' </summary>
Public Class CustomColorizer
    Inherits ChoroplethColorizer

    Private DataMax As Double = 1
    Private DataMin As Double
    Private Max As Double?
    Private Min As Double?
    Private Steps As Integer = 5

    Public Sub UpdateDataValues(dataMax As Double, dataMin As Double)
        Me.DataMax = dataMax
        Me.DataMin = dataMin
        UpdateRangeStops()
    End Sub

    Public Sub UpdateRanges(max As Double?, min As Double?, steps As Integer)
        Me.Max = max
        Me.Min = min
        Me.Steps = Math.Max(1, steps)
        UpdateRangeStops()
    End Sub

    Private Sub UpdateRangeStops()
        Dim top = If(Max, DataMax)
        Dim bottom = If(Min, DataMin)
        RangeStops.Clear()
        For i = 0 To Steps
            RangeStops.Add(bottom + (top - bottom) * i / Steps)
        Next
    End Sub

End Class
