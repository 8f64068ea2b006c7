' Finds the first route whose Matches accepts a request path, and asks it for the HTTP response.
Imports System.Net.Http
Imports System.Runtime.CompilerServices

Public Module ExtensionesDeRoute
    <Extension>
    Public Function GetRoute(routes As IEnumerable(Of RouteFile), path As PathString) As RouteFile

        ' The first match wins, so the order of routes decides which one handles overlapping
        ' paths.
        Return routes.Where(Function(r) r.Matches(path)).FirstOrDefault()
    End Function
    <Extension>
    Public Function GetResponse(routes As IEnumerable(Of RouteFile), req As ServerRequest) As HttpResponseMessage
        If routes Is Nothing Then
            Return Nothing
        End If
        ' Returns Nothing when no route matches, and passes Nothing as the second argument to the
        ' route.
        Return routes.GetRoute(req.Path)?.GetResponse(req, Nothing)
    End Function
End Module
