' Carries the state of one request through the server: the target URI with its path and query,
' optional posted form data, the HTTP method, the user, timing stamps and a per-request table of
' named counters. TransformUri rewrites links relative to this request.
Imports System.Web
Imports System.Net.Http
Imports System.Collections.Specialized
Imports Sydadex.Sql

Public Class ServerRequest
    Public Property RequestTime As Date
    Public Property AuthorizationTime As Date
    Public Property EngineCreationTime As Date
    Public Property EngineVariablesAddedTime As Date
    Public Property ResponseCreationTime As Date
    Public Property CurrentServer As SiteRouter
    Public Property CurrentUser As AuthenticatedUser
    Public Property IsHttpRequest As Boolean
    Public Property Method As HttpMethod = HttpMethod.Get
    Public ReadOnly Property Path As PathString
    Public Property PostData As NameValueCollection
    Public Property QueryString As NameValueCollection
    Friend DicCxmlCounter As StringDictionary(Of Integer)
    ''' <summary>
    ''' Counts how often a name occurs within this request and creates the table on first use; it
    ''' returns the new count, so the first call for "a" gives 1 and the second gives 2.
    ''' </summary>
    Public Function AddCounter(ByVal name As String) As Integer
        If DicCxmlCounter Is Nothing Then DicCxmlCounter = New StringDictionary(Of Integer)
        With DicCxmlCounter
            If Not .ContainsKey(name) Then .Add(name, 1) Else .Item(name) += 1
            Return .Item(name)
        End With
    End Function
    Public ReadOnly Property RequestedUri As Uri
    Public Sub New(ByVal uri As Uri, ByVal user As AuthenticatedUser)
        Me.New(uri, Nothing, HttpMethod.Get, user)
    End Sub
    Public Sub New(ByVal uri As Uri, ByVal postData As NameValueCollection, ByVal method As HttpMethod, ByVal user As AuthenticatedUser)
        _RequestedUri = uri
        Me.QueryString = uri.QueryString
        Me.PostData = postData
        If postData IsNot Nothing Then Me.Method = HttpMethod.Post

        Me.RequestTime = Now
        Me._Path = RequestedUri.AbsolutePathString
        Me.Method = method
        Me.CurrentUser = user
    End Sub


    Public ReadOnly Property AbsolutePathWithoutQueryString As String
        Get
            Return RequestedUri.AbsolutePathWithoutQueryString
        End Get
    End Property
    Public Function TransformUri(ByVal url As String) As String
        ' Fragment links that start with "#", and requests without a path, are returned untouched;
        ' otherwise non-HTTP requests resolve the link through Path.PathTo, and HTTP requests
        ' combine it with the requested absolute URI.
        If Me.Path IsNot Nothing AndAlso Not url.StartsWith("#") Then
            If Not IsHttpRequest Then
                url = Path.PathTo(url)
            Else
                url = (Me.RequestedUri.AbsoluteUri.ToUri.CombineUrl("\").CombineUrl(url)).ToString
            End If
        End If
        Return url
    End Function
End Class
