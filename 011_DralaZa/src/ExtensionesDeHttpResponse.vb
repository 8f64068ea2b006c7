Imports System.Net
Imports System.Net.Http
Imports Microsoft.AspNetCore.Http
Imports ValmeZo

Public Module ExtensionesDeHttpResponse

    ''' <summary> Escribe el mensaje en el response </summary>
    Public Sub WriteMessage(response As HttpResponse, msg As HttpResponseMessage)

        ' Status and content type are set before the body, because ASP.NET Core sends the headers
        ' once writing starts.
        response.StatusCode = CInt(msg.StatusCode)
        response.ContentType = msg.Content?.ContentType

        Dim content = msg.Content

        ' Location takes priority: when it is present, the X-SydadexWebException marker is not
        ' copied even if the message has it.
        If msg.Headers.Location IsNot Nothing Then
            response.Headers.SetLocation(msg.Headers.Location)
        ElseIf msg.Headers.Contains("X-SydadexWebException") Then
            response.Headers.SetSydadexWebException()
        End If

        ' StringContent is written as text, other content is copied as raw bytes, and Nothing
        ' content leaves the body empty.
        If TypeOf content Is StringContent Then
            response.WriteAsync(msg.Content.ReadAsStringAsync.Result).Wait()
        ElseIf msg.Content IsNot Nothing Then
            Dim bytes = msg.Content.ReadAsByteArrayAsync.Result
            response.Body.WriteAsync(bytes, 0, bytes.Length).Wait()
        End If

    End Sub

    ''' <summary> Devuelve un HttpResponseMessage con el contenido del Response </summary>
    <System.Runtime.CompilerServices.Extension>
    Public Function ToHttpResponseMessage(response As HttpResponse) As HttpResponseMessage

        Dim bytes As Byte() = response.Body.ToByteArray
        Dim answer As New HttpResponseMessage
        answer.StatusCode = CType(response.StatusCode, HttpStatusCode)
        answer.Content = New StreamContent(New IO.MemoryStream(bytes))
        answer.Content.Headers.ContentType = ContentTypeString.GetMediaType(response.ContentType)

        answer.Headers.Location = response.Headers.Location

        If response.Headers.ContainsKey("X-SydadexWebException") Then
            ' Single throws when the header holds more than one value, so exactly one value is
            ' expected.
            answer.Headers.Add("X-SydadexWebException", response.Headers("X-SydadexWebException").Single.ToString)
        End If

        Return answer

    End Function

End Module
