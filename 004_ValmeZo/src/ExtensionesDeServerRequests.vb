' Reads the id entry from a request's query string through GetElement.
Imports System.Runtime.CompilerServices

Public Module ExtensionesDeServerRequests
    <Extension>
    Public Function RequestedId(req As ServerRequest) As String
        Return req.QueryString.GetElement("id")
    End Function
End Module
