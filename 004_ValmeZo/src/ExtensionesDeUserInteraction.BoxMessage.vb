''' <summary>A message alone, so that a bare Box(text) beside this module's Box(ex) still shows text.</summary>
Partial Public Module ExtensionesDeUserInteraction
    Public Sub Box(msg As String)
        UserInteraction.Box(msg)
    End Sub
End Module
