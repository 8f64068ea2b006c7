' Stand-in for the product's server, which is not in the tree: it hosts 009's contract ISydadexService at
' <server>/Sydadex.svc with a WCF ServiceHost (basicHttpBinding, no security: this machine only), and answers
' <server>/Configuration.ashx, the settings that ManagerServicioBingo reads to build the same binding.
Imports System.Net
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports System.ServiceModel.Description
Imports System.ServiceModel.Dispatcher
Imports Sydadex.BI.SydadexService

Public Class ServidorSydadex

    ''' <summary>What ManagerServicioBingo.EndpointBinding reads: basicHttpBinding, no security, the client's Windows credentials.</summary>
    Private Const Configuracion As String = "<configuration><binding>basicHttpBinding</binding><securityMode>None</securityMode><messageCredentialType>Windows</messageCredentialType></configuration>"

    Private ReadOnly _Host As ServiceHost
    Private ReadOnly _Configuracion As New HttpListener

    Public ReadOnly Property Direccion As Uri

    Public Sub New(ByVal puerto As Integer, ByVal fichero As String)
        Direccion = New Uri(String.Format("http://127.0.0.1:{0}/", puerto))
        _Host = New ServiceHost(New ServicioSydadex(fichero), Direccion)
        Dim binding As New BasicHttpBinding With {.MaxReceivedMessageSize = Integer.MaxValue, .ReaderQuotas = Xml.XmlDictionaryReaderQuotas.Max}
        _Host.AddServiceEndpoint(GetType(ISydadexService), binding, "Sydadex.svc").Behaviors.Add(New UnaConexionPorLlamada)
        _Configuracion.Prefixes.Add(String.Format("http://*:{0}/Configuration.ashx/", puerto))
    End Sub

    Public Sub Iniciar()
        _Host.Open()
        _Configuracion.Start()
        _Configuracion.BeginGetContext(AddressOf ServirConfiguracion, Nothing)
    End Sub

    Private Sub ServirConfiguracion(ByVal ar As IAsyncResult)
        Dim ctx As HttpListenerContext
        Try
            ctx = _Configuracion.EndGetContext(ar)
        Catch ex As Exception When Not _Configuracion.IsListening
            Return
        End Try
        _Configuracion.BeginGetContext(AddressOf ServirConfiguracion, Nothing)
        Dim bytes = Text.Encoding.UTF8.GetBytes(Configuracion)
        ctx.Response.ContentType = "text/xml"
        ctx.Response.KeepAlive = False
        ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
        ctx.Response.Close()
    End Sub

    Public Sub Detener()
        _Configuracion.Close()
        _Host.Close()
    End Sub

    ''' <summary>
    ''' Each answer of Sydadex.svc closes its connection ("Connection: close"; Mono already closes it after a
    ''' fault), as Configuration.ashx's does. Mono's HttpListener ends a kept-alive connection once it has waited
    ''' 15 s for the next request, on a timer that races with a request that arrives at that moment: the request
    ''' is then dropped (the client's connection is reset, or it waits out its 30 s send timeout) or the listener
    ''' throws and the server ends. The client keeps its connections alive, so a call made about 15 s after the
    ''' one before it met that race.
    ''' </summary>
    Private Class UnaConexionPorLlamada
        Implements IEndpointBehavior, IDispatchMessageInspector

        Public Sub ApplyDispatchBehavior(ByVal endpoint As ServiceEndpoint, ByVal endpointDispatcher As EndpointDispatcher) Implements IEndpointBehavior.ApplyDispatchBehavior
            endpointDispatcher.DispatchRuntime.MessageInspectors.Add(Me)
        End Sub

        Public Sub BeforeSendReply(ByRef reply As Message, ByVal correlationState As Object) Implements IDispatchMessageInspector.BeforeSendReply
            If reply.IsFault Then Return
            Dim http As New HttpResponseMessageProperty With {.StatusDescription = "OK"}
            http.Headers(HttpResponseHeader.Connection) = "close"
            reply.Properties(HttpResponseMessageProperty.Name) = http
        End Sub

        Public Function AfterReceiveRequest(ByRef request As Message, ByVal channel As IClientChannel, ByVal instanceContext As InstanceContext) As Object Implements IDispatchMessageInspector.AfterReceiveRequest
            Return Nothing
        End Function

        Public Sub AddBindingParameters(ByVal endpoint As ServiceEndpoint, ByVal bindingParameters As BindingParameterCollection) Implements IEndpointBehavior.AddBindingParameters
        End Sub

        Public Sub ApplyClientBehavior(ByVal endpoint As ServiceEndpoint, ByVal clientRuntime As ClientRuntime) Implements IEndpointBehavior.ApplyClientBehavior
        End Sub

        Public Sub Validate(ByVal endpoint As ServiceEndpoint) Implements IEndpointBehavior.Validate
        End Sub
    End Class

End Class
