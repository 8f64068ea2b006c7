Imports Sydadex.Sql

''' <summary>
''' Turns Markdown text into output, resolving each URI through the caller's function.
''' </summary>
Public Interface IMarkdownConverter

    Function MarkDownTransform(markdownText As String, uriResolver As Func(Of String, String)) As String

End Interface
