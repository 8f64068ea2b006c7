' Exposes the ASP.NET request running on the calling thread through ICurrentWebRequest, reading
' HttpContext.Current afresh on every access. When there is no current request, CurrentUser falls
' back to the Windows user name and AbsoluteUriOf builds its result from the shared TestHost base.
' On sites using Form authentication, the auth cookie's value is the key looked up in that site's
' AuthenticatedUsers.
Imports Sydadex
Imports ValmeZo
Imports Sydadex.Sql

Public Class CurrentWebRequest
    Implements ICurrentWebRequest
    Public Const CookieName As String = "SydadexAuth"
    ''' <summary>
    ''' Base used by AbsoluteUriOf when there is no request; it must hold an absolute URI, or New
    ''' Uri throws.
    ''' </summary>
    Friend Shared TestHost As String

    Private ReadOnly Property Request As System.Web.HttpRequest
        Get
            Return System.Web.HttpContext.Current?.Request
        End Get
    End Property
    Public ReadOnly Property Uri As Uri Implements ICurrentWebRequest.Uri
        Get
            Return Request?.Url
        End Get
    End Property
    Public ReadOnly Property CurrentUser As String Implements ICurrentWebRequest.CurrentUser
        Get
            Dim selected_site As SiteServer = Nothing
            If Uri IsNot Nothing Then selected_site = ValmeZo.Config.Bindings.GetSite(Uri)
            ' In Form mode the user comes from the session cookie. Otherwise it comes from the
            ' request's Windows logon identity, or from the process user when no request exists.
            If selected_site IsNot Nothing AndAlso selected_site.Config.AuthenticationMode = SydadexAuthenticationMode.Form Then

                Dim key = Me.SessionGuid
                Return selected_site.AuthenticatedUsers.GetIfExists(key)
            ElseIf Request Is Nothing Then
                Return CurrentDomain.WindowsUserName
            Else
                Return Request?.LogonUserIdentity.Name
            End If
        End Get
    End Property
    Public ReadOnly Property SessionGuid As String Implements ICurrentWebRequest.SessionGuid
        Get
            ' A missing request or a missing cookie short-circuits the chain to Nothing before
            ' EmptyIfNull is applied.
            Return (Request?.Cookies.Get(CookieName)?.Value).EmptyIfNull
        End Get
    End Property
    Public ReadOnly Property IsLocalRequest As Boolean Implements ICurrentWebRequest.IsLocalRequest
        Get
            Dim host = Uri?.Host
            ' IsTesting short-circuits the check, and host is Nothing whenever there is no
            ' request.
            Return CurrentDomain.IsTesting OrElse host.EsEquivalente("localhost")
        End Get
    End Property

    Public Function AbsoluteUriOf(ByVal relativeUri As String) As String Implements ICurrentWebRequest.AbsoluteUriOf
        Dim result_base_service_path As String = Nothing
        Dim result_base_uri As Uri
        If Uri IsNot Nothing Then
            result_base_service_path = System.Web.VirtualPathUtility.ToAbsolute(relativeUri)
            result_base_uri = New Uri(Uri.AbsoluteUri)
        Else : result_base_service_path = "/" & relativeUri.Replace("~", String.Empty).TrimStart("/".ToCharArray)
            result_base_uri = New Uri(TestHost)
        End If
        ' The path is rooted, so it replaces the whole path of the base URI and keeps only its
        ' scheme, host and port.
        Return New Uri(result_base_uri, result_base_service_path).AbsoluteUri
    End Function
End Class
