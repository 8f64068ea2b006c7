' Thin wrappers that convert markdown to HTML and parse Razor templates, with the cache argument
' used as the template's cache name.
Imports RazorEngine
Imports RazorEngine.Templating

Namespace Reporting
Public Class Reporting
    Shared Function Markdown(ByVal md As String) As String
        Return SydadexUtils.Markdown.Transform(md)
    End Function

    Shared Function Razor(template As String, model As Object, viewBag As DynamicViewBag, cache As String) As String
        Return RazorEngine.Razor.Parse(template, model, viewBag, cache)
    End Function


End Class
End Namespace
