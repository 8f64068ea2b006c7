Namespace SydadexUtils
    ''' <summary>
    ''' Markdown to HTML, as Reporting.Markdown asks for it; the work is done by Markdig.
    ''' </summary>
    Public NotInheritable Class Markdown

        Private Sub New()
        End Sub

        Public Shared Function Transform(md As String) As String
            Return Markdig.Markdown.ToHtml(If(md, ""))
        End Function

    End Class
End Namespace
