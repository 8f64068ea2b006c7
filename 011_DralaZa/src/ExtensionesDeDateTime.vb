''' <summary>
''' Measures the local-clock time elapsed since a date, in minutes, whole seconds or milliseconds.
''' </summary>
Public Module ExtensionesDeDateTime

    <Runtime.CompilerServices.Extension>
    Public Function MinutesElapsed(t As Date) As Double
        ' Seconds are rounded to an integer before dividing, so 90.6 seconds becomes 91 and gives
        ' about 1.517 minutes.
        Return SegundosTranscurridos(t) / 60
    End Function

    <Runtime.CompilerServices.Extension>
    Public Function SegundosTranscurridos(t As Date) As Integer
        Return CInt(Date.Now.Subtract(t).TotalSeconds)
    End Function

    <Runtime.CompilerServices.Extension>
    Public Function Milisegundos(t As Date) As Integer
        Return CInt(Date.Now.Subtract(t).TotalMilliseconds)
    End Function

End Module
