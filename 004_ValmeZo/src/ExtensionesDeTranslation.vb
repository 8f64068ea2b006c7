' Looks up, replaces and validates ITranslation entries by language.
Imports System.Runtime.CompilerServices
Public Module ExtensionesDeTranslation

    <Extension()>
    Public Function GetTranslationIn(ByVal translations As IEnumerable(Of ITranslation),
                                     ByVal lang As Languages) As ITranslation

        ' A Nothing collection gives Nothing, as does a collection with no entry in that language;
        ' with duplicates the first wins.
        If translations Is Nothing Then Return Nothing

        Return translations.FirstOrDefault(Function(t) t.Language = lang)

    End Function

    <Extension()>
    Public Sub AddOrUpdate(ByVal translations As List(Of ITranslation),
                           ByVal translate As ITranslation)

        Dim translation = GetTranslationIn(translations, translate.Language)
        If translation Is Nothing Then
            translations.Add(translate)
            Return
        End If

        ' Inserting before removing keeps the replacement at the old entry's index.
        translations.Insert(translations.IndexOf(translation), translate)
        translations.Remove(translation)
    End Sub

    <Extension()> Public Function IsCorrectlyTranslated(translation As ITranslation, hash As String) As Boolean

        If translation Is Nothing Then Return False

        ' Manual translations always pass; automatic ones pass only while their stored hash equals
        ' the given one.
        If Not translation.Automatic Then Return True

        Return translation.Hash = hash

    End Function

End Module
