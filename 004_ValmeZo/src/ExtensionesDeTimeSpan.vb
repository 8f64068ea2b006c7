' Formats a TimeSpan as a duration whose width follows its size.
Imports System.Runtime.CompilerServices

<Extension()>
Public Module ExtensionesDeTimeSpan

    <Extension()>
    Public Function ToDurationString(timeSpan As TimeSpan) As String
        Dim format As String

        ' For example 90061 s gives 1.01:01:01, 3725 s gives 01:02:05 and 125 s gives 02:05.
        If timeSpan.TotalSeconds >= 86400 Then
            format = "d'.'hh':'mm':'ss"
        ElseIf timeSpan.TotalSeconds >= 3600 Then
            format = "hh':'mm':'ss"
        Else
            format = "mm':'ss"
        End If

        Return timeSpan.ToString(format)
    End Function
End Module
