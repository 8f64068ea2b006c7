Imports System.Runtime.CompilerServices

Partial Public Module ExtensionesDeTranslation
    ''' <summary>
    ''' The MD5 of the text a translation was made from, so a changed text shows the translation is
    ''' out of date.
    ''' </summary>
    <Extension>
    Public Function TranslationHash(text As String) As String
        Return If(text, String.Empty).MD5
    End Function
End Module
