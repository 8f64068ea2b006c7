Imports System.Runtime.CompilerServices
Imports System.Net.Http
Imports CommonMark
Imports CommonMark.Syntax
Imports Octokit

Public Module ExtensionesDeUri

    ''' <summary>
    ''' One HttpClient instance is shared by every call.
    ''' </summary>
    Private ReadOnly Client As New HttpClient

    ''' <summary>
    ''' Realiza una peticion POST a una URL
    ''' </summary>
    <Extension>
    Async Function PostRequest(uri As Uri) As Task(Of HttpResponseMessage)
        ' The body is an empty string. A non-success status does not throw, so callers must
        ' check the response and dispose it.
        Return Await Client.PostAsync(uri, New StringContent(String.Empty))
    End Function

    ''' <summary>
    ''' Realiza una peticion GET a una URL
    ''' </summary>
    <Extension>
    Async Function GetRequest(uri As Uri) As Task(Of HttpResponseMessage)
        Return Await Client.GetAsync(uri)
    End Function

End Module
