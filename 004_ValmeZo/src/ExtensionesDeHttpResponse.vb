Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Runtime.CompilerServices
Imports System.Text

Public Module ExtensionesDeHttpResponse
    <Extension>
    Public Sub SetContentType(content As HttpContent, mime As MimeType)
        ' The header carries the text that DescriptionAttribute gives for the MimeType member, so
        ' the member alone decides the media type sent.
        content.Headers.ContentType = New MediaTypeHeaderValue(mime.DescriptionAttribute)
    End Sub

    ''' <summary>
    ''' The type named by the file's extension (".html" is html); any other file is a stream.
    ''' </summary>
    <Extension>
    Public Sub SetContentType(content As HttpContent, file As FileInfo)
        Dim mime As MimeType
        ' The dot is dropped and the name is matched to a member ignoring case: "PAGE.HTML" gives
        ' "HTML", which is html; a file with no extension gives an empty name and falls to stream.
        If Not [Enum].TryParse(file.Extension.TrimStart("."c), True, mime) Then mime = MimeType.stream
        content.SetContentType(mime)
    End Sub

    <Extension>
    Public Function ToHtmlResponseMessage(html As String, status As HttpStatusCode) As HttpResponseMessage
        ' The body is encoded as UTF-8 and the Content-Type names that charset, as "text/html;
        ' charset=utf-8".
        Return New HttpResponseMessage(status) With {.Content = New StringContent(html, Encoding.UTF8, "text/html")}
    End Function

    <Extension>
    Public Function ToTextResponse(text As String, status As HttpStatusCode) As HttpResponseMessage
        Return New HttpResponseMessage(status) With {.Content = New StringContent(text, Encoding.UTF8, "text/plain")}
    End Function
End Module
