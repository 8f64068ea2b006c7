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
    ''' The resources folder that answers to the route, whose files are given as they are.
    ''' </summary>
    <NoSerialize>
    Public Property ResourcesDirectory As DirectoryInfo

    Public ReadOnly Property IsResourcesDirectory As Boolean
        Get
            Return ResourcesDirectory IsNot Nothing
        End Get
    End Property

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

    ''' <summary>
    ''' A Markdown page as an HTML page; a Sydadex XML page as the nodes its elements give in the
    ''' engine (the file's own when none is given); any other file as it is.
    ''' </summary>
    Public Function GetResponse(req As ServerRequest, engine As EngineContext) As HttpResponseMessage
        If Handler.IsMarkdown Then Return Handler.NiceMarkdownTransform.ToString.ToHtmlResponseMessage(Net.HttpStatusCode.OK)
        If Not Handler.IsSydadexXml Then Return Handler.ToHttpResponse
        engine = If(engine, Handler.EngineContext)
        engine.CurrentRequest = req
        Return String.Concat(engine.StartResponse(Handler.ReadSydadexXml.GetCmlConverter(engine))).ToHtmlResponseMessage(Net.HttpStatusCode.OK)
    End Function
End Class

''' <summary>
''' The site that serves a request: the routes of the files in its folder, and each resources
''' folder under "/" and the name its header gives, for the files below it.
''' </summary>
Public Class SiteRouter
    Public ReadOnly Property Site As DirectoryInfo
    Public ReadOnly Property Routes As New List(Of RouteFile)

    Public Sub New(site As DirectoryInfo)
        Me.Site = site
        Dim resources = site.GetResourcesDirectories
        For Each d In resources
            Routes.Add(New RouteFile With {.Route = "/" & d.ConfigFile.Route.FirstOrDefault & "/*", .ResourcesDirectory = d})
        Next
        For Each fi In site.GetFiles("*", SearchOption.AllDirectories)
            If resources.Any(Function(d) fi.FullName.StartsWith(d.FullName & Path.DirectorySeparatorChar)) Then Continue For
            Dim route = fi.GetRoute
            If route IsNot Nothing Then Routes.Add(route)
        Next
    End Sub

    ''' <summary>
    ''' The routes of a path with no parameters or wildcard: the pages to visit.
    ''' </summary>
    Public Function ParameterlessRoutes() As IEnumerable(Of PathString)
        Return From r In Routes Where Not r.IsResourcesDirectory AndAlso Not CStr(r.Route).Contains("*") AndAlso Not CStr(r.Route).Contains("{") Select New PathString(r.Route)
    End Function

    Public Function GetRoute(path As PathString) As RouteFile
        Return Routes.FirstOrDefault(Function(r) r.Matches(path))
    End Function

    ''' <summary>
    ''' Whether a file answers to the path: for a resources folder, the file below it.
    ''' </summary>
    Public Function Exists(path As PathString) As Boolean
        Dim route = GetRoute(path)
        If route Is Nothing OrElse Not route.IsResourcesDirectory Then Return route IsNot Nothing
        Dim relative = String.Join("/", CStr(path).Trim("/"c).Split("/"c).Skip(1))
        Return File.Exists(IO.Path.Combine(route.ResourcesDirectory.FullName, relative.Replace("/"c, IO.Path.DirectorySeparatorChar)))
    End Function

    ''' <summary>
    ''' The response of the file that answers to the request; Nothing when none does. With
    ''' throwErrors False, a failure gives an error response.
    ''' </summary>
    Public Function GetResponse(request As ServerRequest, throwErrors As Boolean) As HttpResponseMessage
        request.CurrentServer = Me
        Try
            Return GetRoute(request.Path)?.GetResponse(request, Nothing)
        Catch ex As Exception When Not throwErrors
            Return Net.HttpStatusCode.InternalServerError.ToHttpResponseMessage(ex.Message)
        End Try
    End Function
End Class
