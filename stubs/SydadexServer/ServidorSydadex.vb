' Stand-in for the product's server, which is not in the tree: it hosts 009's contract ISydadexService at
' <server>/Sydadex.svc with a WCF ServiceHost (basicHttpBinding, no security: this machine only), and answers
' <server>/Configuration.ashx, the settings that ManagerServicioBingo reads to build the same binding.
Imports System.Net
Imports System.ServiceModel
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
        _Host.AddServiceEndpoint(GetType(ISydadexService), binding, "Sydadex.svc")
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
        ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
        ctx.Response.Close()
    End Sub

    Public Sub Detener()
        _Configuracion.Close()
        _Host.Close()
    End Sub

End Class
