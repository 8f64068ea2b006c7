Imports System.IO
Imports System.Runtime.CompilerServices

Public Module ExtensionesDeLanguages
    ''' <summary>
    ''' The language the program's texts are written in, which needs no translation: Spanish, the
    ''' one any unknown culture falls back to.
    ''' </summary>
    <Extension>
    Public Function IsDefaultLanguage(language As Languages) As Boolean
        Return language = Languages.Spanish
    End Function

    Private ReadOnly Lemarios As New Concurrent.ConcurrentDictionary(Of Languages, HashSet(Of String))

    ''' <summary>
    ''' The words of the language, from the resource Lemario.(two-letter code).txt, one word a
    ''' line. A language without that resource has no words, so no accents are restored in it.
    ''' </summary>
    <Extension>
    Public Function Lemario(language As Languages) As HashSet(Of String)
        Return Lemarios.GetOrAdd(language, AddressOf ReadLemario)
    End Function

    Private Function ReadLemario(language As Languages) As HashSet(Of String)
        Dim words As New HashSet(Of String)(StringComparer.Ordinal)
        Dim code As String = language.CodeAttribute
        Using stream = GetType(ExtensionesDeLanguages).Assembly.GetManifestResourceStream($"ValmeZo.Lemario.{code}.txt")
            If stream IsNot Nothing Then
                Using reader As New StreamReader(stream)
                    Do While reader.Peek >= 0
                        Dim word = reader.ReadLine.Trim
                        If word.Length > 0 Then words.Add(word)
                    Loop
                End Using
            End If
        End Using
        Return words
    End Function
End Module
