' Measures how long ago a moment was against the local clock, and tests for Date.MinValue.
Imports System.Runtime.CompilerServices

Public Module ExtensionesDeDateTime

    <Extension>
    Public Function MinutesElapsed(t As Date) As Double
        ' Minutes are computed from whole seconds, so 90 seconds gives 1.5, and 89.6 seconds,
        ' rounded to 90, also gives 1.5.
        Return SegundosTranscurridos(t) / 60
    End Function

    <Extension>
    Public Function SegundosTranscurridos(t As Date) As Integer
        Dim transcurrido = Date.Now.Subtract(t)
        Return transcurrido.TotalSeconds
    End Function

    <Extension>
    Public Function Milisegundos(t As Date) As Integer
        Dim transcurrido = Date.Now.Subtract(t)
        Return CInt(transcurrido.TotalMilliseconds)
    End Function

    <Extension>
    Public Function IsMinDate(t As Date) As Boolean
        Return t.Equals(Date.MinValue)
    End Function

End Module
