Imports System.Runtime.CompilerServices

Partial Public Module ExtensionesDeEngineContext
    ''' <summary>
    ''' The text with the engine's replacements applied in order: the user's, then the built-in
    ''' variables. Without an engine the text stays as it is.
    ''' </summary>
    <Extension>
    Public Function ApplyReplacements(text As String, engine As EngineContext) As String
        If text Is Nothing OrElse engine Is Nothing Then Return text
        For Each replacement In engine.AllReplacements
            text = text.Replace(replacement)
        Next
        Return text
    End Function
End Module
