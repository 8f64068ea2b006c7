Imports System.Runtime.CompilerServices

''' <summary>
''' Extensiones que proporciona la función necesaria para poder transformar un valor lógico a texto.
''' </summary>
<HideModuleName()>
Public Module ExtensionesDeBoolean
    ''' <summary>
    ''' Transforma un valor lógico en texto emoji.
    ''' </summary>
    ''' <param name="value">Valor lógico.</param>
    <Extension()>
    Public Function ToEmoji(value As Boolean) As String
        ' Each branch passes a fixed code to ExtensionesDeString.ToEmoji, so a given value always
        ' renders the same text.
        If value Then
            Return ExtensionesDeString.ToEmoji("E29C85")
        Else
            Return ExtensionesDeString.ToEmoji("E29D8C")
        End If
    End Function
End Module
