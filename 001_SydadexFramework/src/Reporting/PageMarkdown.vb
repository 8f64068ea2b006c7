' Makes a page from a markdown stream that may start with a YAML header between "---" lines. The
' constructor reads and splits the whole stream right away and takes Layout from the header, so
' the stream is used up before ToHtml runs. ToHtml turns the markdown into HTML. When a layout is
' named, it renders that HTML inside the Razor layout, with the header object as the model.
Imports RazorEngine
Imports RazorEngine.Text
Namespace Reporting
Public Class PageMarkdown
    Inherits Page

    Private ReadOnly MarkdownUri As Uri
    Private ReadOnly Layout As String
    Private MarkdownText As String
    Private Cabecera As Object
    Private ReadOnly Stream As System.IO.Stream

    Public Sub New(rutaInterna As String, uri As Uri, stream As System.IO.Stream)
        MyBase.New(rutaInterna, Nothing)
        MarkdownUri = uri
        Me.Stream = stream
        LeerHeader()
        ' Cabecera is typed Object, so Layout is looked up late, at run time, on the Yaml object.
        Layout = Cabecera.Layout
    End Sub

    Public Overrides Function ToHtml(site As Site) As String
        Dim md As String = Reporting.Markdown(MarkdownText)
        If Layout IsNot Nothing Then
            ' The template sets the layout by name, matching the names Site.LeerLayouts compiles
            ' from file names without extension. It writes the HTML through a RawString so Razor
            ' does not escape it.
            Dim template = String.Format("@{{ this.Layout = ""{0}"";}} @Model.RawString", Layout)
            Cabecera.RawString = New RawString(md)
            md = Reporting.Razor(template, Cabecera, site.ViewBag, MarkdownUri.ToString)

            Return TransformarUrlRelativas(md).ToString()
        End If
        ' Without a layout, the markdown HTML is returned without the relative URL rewrite.
        Return md

    End Function

    Private Sub LeerHeader()
        Dim txt = Recursos.ReadTextStream(Stream)
        Dim rd As New System.IO.StringReader(txt)
        Dim line = rd.ReadLine()
        ' Blank leading lines are skipped. A header is read only if the first non-blank line is
        ' exactly "---". If the closing "---" is missing, everything after the opening line
        ' becomes header and the body is empty.
        While line IsNot Nothing AndAlso line.Length = 0
            line = rd.ReadLine()
        End While
        Dim sbHead As New System.Text.StringBuilder
        If line = "---" Then
            line = rd.ReadLine()
            While line IsNot Nothing AndAlso line <> "---"
                sbHead.AppendLine(line)
                line = rd.ReadLine()
            End While
            If line = "---" Then line = rd.ReadLine()
        End If

        Cabecera = New Yaml(sbHead.ToString())
        Dim sbText As New System.Text.StringBuilder
        While line IsNot Nothing
            sbText.AppendLine(line)
            line = rd.ReadLine()
        End While
        MarkdownText = sbText.ToString
    End Sub

End Class

End Namespace
