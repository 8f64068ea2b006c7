Imports System.Runtime.CompilerServices

Public Module ExtensionesDeUserInteraction
    <Extension>
    Public Sub Box(ex As Exception)
        ' Both overloads only pass on to UserInteraction.Box, adding no handling of their own.
        UserInteraction.Box(ex)
    End Sub

    <Extension>
    Public Sub Box(msg As String, ex As Exception)
        UserInteraction.Box(msg, ex)
    End Sub
End Module
