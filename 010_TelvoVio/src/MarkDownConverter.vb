Imports ValmeZo
Imports CommonMark

Public Class MarkdownConverter
    Implements IMarkdownConverter

    Public Function MarkDownTransform(markdownText As String, uriResolver As Func(Of String, String)) As String Implements IMarkdownConverter.MarkDownTransform
        ' The default settings are cloned so that setting UriResolver does not alter the shared
        ' Default instance seen by other callers.
        Dim settings = CommonMark.CommonMarkSettings.Default.Clone()
        ' Without a resolver, CommonMark's own URI handling applies.
        If uriResolver IsNot Nothing Then
            settings.UriResolver = uriResolver
        End If
        ' TrimEnd drops the trailing newline the converter emits after the last block.
        Return CommonMarkConverter.Convert(markdownText, settings).TrimEnd()
    End Function

End Class
