Imports System.IO
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Runtime.CompilerServices

Public Module ExtensionesDeBytes
    ''' <summary>
    ''' Convierte los bytes en una respuesta web.
    ''' </summary>
    ''' <param name="content">Datos.</param>
    ''' <param name="filename">Nombre de archivo.</param>
    <Extension>
    Public Function ToHttpResponse(content As Byte(), filename As String) As HttpResponseMessage
        ' MemoryStream uses the array without copying, so leave it unchanged until the response is
        ' sent.
        Dim r As New HttpResponseMessage With {.Content = New StreamContent(New MemoryStream(content))}
        r.Content.SetContentType(MimeType.stream)
        ' attachment asks clients to save the bytes under filename rather than display them.
        r.Content.Headers.ContentDisposition = New ContentDispositionHeaderValue("attachment") With {.FileName = filename}
        Return r
    End Function
End Module
