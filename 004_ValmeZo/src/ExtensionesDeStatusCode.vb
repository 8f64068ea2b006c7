' Maps an HTTP status code to a response message: fixed HTML pages for 404 and 500, and plain-text
' bodies for the other codes.
Imports System.Net
Imports System.Net.Http
Imports System.Runtime.CompilerServices
Imports ValmeZo.Language

Public Module ExtensionesDeStatusCode
    <Extension>
    Public Function ToHttpResponseMessage(status As HttpStatusCode, Optional msg As String = Nothing) As HttpResponseMessage
        ' The numeric code drives the Select Case and appears in the text bodies.
        Dim i = CInt(status)
        If msg Is Nothing Then
            ' The default message is the enum name, for example NotFound or Unauthorized.
            msg = status.ToString()
        End If

        Select Case i
            Case HttpStatusCode.Unauthorized
                ' 401 uses the same error format as the Case Else branch.
                Return String.Format(Literals.ErrorParameterParameter, i, msg).ToTextResponse(status)
            Case HttpStatusCode.NotFound
                ' 404 and 500 ignore msg and return fixed HTML resources.
                Return CommonResources.Response404.ToHtmlResponseMessage(status)
            Case HttpStatusCode.InternalServerError
                Return CommonResources.Response500.ToHtmlResponseMessage(status)
            Case HttpStatusCode.OK
                ' For example, OK with no message gives the text 200 OK.
                Return String.Format("{0} {1}", i, msg).ToTextResponse(status)
            Case Else
                Return String.Format(Literals.ErrorParameterParameter, i, msg).ToTextResponse(status)
        End Select

    End Function

End Module
