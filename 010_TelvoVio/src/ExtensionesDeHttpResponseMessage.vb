' Reads an HTTP response body as a string, blocking on the asynchronous read.
Imports System.Net.Http
Imports System.Runtime.CompilerServices

Public Module ExtensionesDeHttpResponseMessage

#Region "Content"

    <Extension()> Public Function StringContent(response As HttpResponseMessage) As String
        Return response.Content.ReadAsStringAsync.Result
    End Function

#End Region

End Module
