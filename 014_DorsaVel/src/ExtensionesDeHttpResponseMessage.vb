Imports System.Net.Http
Imports System.Runtime.CompilerServices
Imports ValmeZo

''' <summary>
''' Calls to a hyperlink's address and the answer shown to the user.
''' </summary>
Public Module ExtensionesDeHttpResponseMessage
    Private ReadOnly Client As New HttpClient

    <Extension>
    Public Function GetAsync(uri As Uri) As Task(Of HttpResponseMessage)
        Return Client.GetAsync(uri)
    End Function

    <Extension>
    Public Function PostAsync(uri As Uri, content As HttpContent) As Task(Of HttpResponseMessage)
        Return Client.PostAsync(uri, content)
    End Function

    ''' <summary>Shows the status and the text of the answer.</summary>
    Public Sub ShowResult(response As HttpResponseMessage)
        UserInteraction.Box($"{CInt(response.StatusCode)} {response.ReasonPhrase}{vbCrLf}{response.Content?.ReadAsStringAsync.Result}")
    End Sub
End Module
