Imports System.IO
Imports System.Net.Http

''' <summary>
''' The path a file answers to on a site, as written in the file's header ("/sales/report"). A
''' trailing "*" matches every path below it.
''' </summary>
Public Class RouteString
    Public Property Value As String

    Public Sub New()
    End Sub

    Public Sub New(value As String)
        Me.Value = value
    End Sub

    Public Shared Widening Operator CType(value As String) As RouteString
        Return If(value Is Nothing, Nothing, New RouteString(value))
    End Operator

    Public Shared Widening Operator CType(route As RouteString) As String
        Return route?.Value
    End Operator

    Private Shared Function Normalize(path As String) As String
        Return If(path, String.Empty).Replace("\", "/").Trim("/"c).ToLowerInvariant
    End Function

    Public Function Matches(path As String) As Boolean
        Dim route = Normalize(Value)
        Dim requested = Normalize(path)
        If route.EndsWith("*") Then Return requested.StartsWith(route.TrimEnd("*"c).TrimEnd("/"c))
        Return route = requested
    End Function

    Public Overrides Function ToString() As String
        Return Value
    End Function
End Class

''' <summary>
''' A file of a site together with the route it answers to.
''' </summary>
Public Class RouteFile
    Public Property Route As RouteString

    ''' <summary>
    ''' The file that gives the response.
    ''' </summary>
    <NoSerialize>
    Public Property Handler As FileInfo

    ''' <summary>
    ''' The route of a file without one in its header: its path below the site's folder, without
    ''' extension. For example, docs\intro.md answers to "/docs/intro".
    ''' </summary>
    Public Sub AutoRoute(fi As FileInfo)
        Handler = fi
        Dim root = fi.WebDirectory.FullName.TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar
        Dim relative = If(fi.FullName.StartsWith(root, StringComparison.OrdinalIgnoreCase), fi.FullName.Substring(root.Length), fi.Name)
        Route = "/" & Path.ChangeExtension(relative, Nothing).Replace(Path.DirectorySeparatorChar, "/"c)
    End Sub

    Public Function Matches(path As PathString) As Boolean
        Return Route IsNot Nothing AndAlso Route.Matches(path)
    End Function

    Public Function GetResponse(req As ServerRequest, engine As EngineContext) As HttpResponseMessage
        Return Handler.ToHttpResponse
    End Function
End Class

''' <summary>
''' The site that serves a request.
''' </summary>
Public Class SiteRouter
End Class
