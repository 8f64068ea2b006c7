' Holds proxy settings and applies the current environment's proxy to the process-wide WebRequest
' default. CurrentProxyDescription reports the proxy in effect. In Auto mode it reads the default
' proxy, so it reflects whatever ConfigureProxy last set.
Imports System
Imports System.Net
Imports Sydadex.Sql

Public Class NetworkProxy
    Implements INetworkProxy

    Public Sub New()
        ' New instances start in Auto mode, where the address and port are not used.
        Me.ProxyType = ProxyTypes.Auto
        Me.Address = "http://1.2.3.4"
    End Sub

    Public Property ProxyType As ProxyTypes Implements INetworkProxy.ProxyType
    Public Property Address As String Implements INetworkProxy.Address
    Public Property Username As String Implements INetworkProxy.Username
    Public Property Password As String Implements INetworkProxy.Password
    Public Property Domain As String Implements INetworkProxy.Domain
    Public Property Port As Integer Implements INetworkProxy.Port

    Public Shared Sub ConfigureProxy()
        Dim proxy As INetworkProxy = Config.Common.Environment?.Proxy
        ' With no environment or no proxy settings, the system proxy is used, the same as in Auto
        ' mode.
        If proxy Is Nothing OrElse proxy.ProxyType = ProxyTypes.Auto Then
            WebRequest.DefaultWebProxy = WebRequest.GetSystemWebProxy()
        ElseIf proxy.ProxyType = ProxyTypes.Proxy Then
            Dim StrWPCS As String = proxy.Address & ":" & proxy.Port
            ' bypassOnLocal is True, so local addresses skip the proxy. A malformed string leaves
            ' the previous default proxy in place, with its own credentials.
            If Uri.IsWellFormedUriString(StrWPCS, UriKind.Absolute) Then
                WebRequest.DefaultWebProxy = New WebProxy(StrWPCS, True)
                WebRequest.DefaultWebProxy.Credentials = New NetworkCredential(proxy.Username, proxy.Password, proxy.Domain)
            End If
        Else
            ' Any other proxy type disables the proxy for requests.
            WebRequest.DefaultWebProxy = Nothing
        End If
        ' Runs in every branch, so request bodies are sent without waiting for a 100-Continue
        ' reply.
        ServicePointManager.Expect100Continue = False
    End Sub

    Public Shared Function CurrentProxyDescription() As String

        Dim proxy As INetworkProxy = Config.Common.Environment?.Proxy
        If proxy Is Nothing OrElse proxy.ProxyType = ProxyTypes.Auto Then
            ' Asks the current default proxy which URI it would use for a known server. Getting
            ' the same URI back means the request bypasses the proxy.
            Dim uriTest As Uri = SydadexServerAnalysisInfo.DemoServerUri
            Dim lProxy As Uri = Nothing
            If WebRequest.DefaultWebProxy IsNot Nothing Then lProxy = WebRequest.DefaultWebProxy.GetProxy(uriTest)
            If lProxy Is Nothing OrElse lProxy.Equals(uriTest) Then
                Return Language.Literals.WithoutProxy
            Else
                Return lProxy.AbsoluteUri
            End If
        ElseIf proxy.ProxyType = ProxyTypes.Proxy Then
            ' Reports only the configured address, without the port.
            Return proxy.Address
        Else
            Return Language.Literals.WithoutProxy
        End If

    End Function

End Class
