Imports Sydadex.BI.Repositorio
Imports Sydadex.Framework.General
Imports Sydadex.Framework.Utils
Imports System.Text
Imports System.ComponentModel
Imports Sydadex.Framework.Comunicaciones.WebService


Namespace Core

  ''' <summary>
  ''' Manages the client side of the service. It downloads configuration from Configuration.ashx on
  ''' the server, builds the WCF binding and endpoint, authenticates the user, builds the Repo, and
  ''' keeps a live SydadexServiceClient available through BingoWebService, reconnecting when needed.
  ''' </summary>
  Public Class ManagerServicioBingo

    ''' <summary>
    ''' Si vale cierto, utilizar directamente las credenciales del usuario. En caso contrario, deberemos crear unas nuevas con las especificadas en la propiedad Usuario/Password
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property UtilizarCredencialesActuales As Boolean

    ''' <summary>
    ''' Used only when UtilizarCredencialesActuales is false. It goes into Windows credentials or
    ''' UserName credentials depending on EsAutentificacionWindows.
    ''' </summary>
    Public Property Usuario As String
    Public Property Password As String
    Public Property GuardarCredenciales As Boolean = False
    Public Property ArrancarAutomaticamente As Boolean = False

    ''' <summary>
    ''' Base URI for both the configuration download and Sydadex.svc. In the shown code only the Uri
    ''' constructor sets it.
    ''' </summary>
    Private _ServidorWeb As Uri

    Public Function ServidorWeb() As Uri
      Return _ServidorWeb
    End Function

    Private _Repo As Repo
    Private _BingoWebService As SydadexService.SydadexServiceClient

    ''' <summary>
    ''' Starting at MinValue makes the first BingoWebService access with a connection run the
    ''' liveness check.
    ''' </summary>
    Private FecUltimaConexion As Date = Date.MinValue

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Also switches to the current user's credentials; the parameterless constructor leaves that
    ''' at False.
    ''' </summary>
    Public Sub New(ByVal miServicioWeb As Uri)
      Me._ServidorWeb = miServicioWeb
      Me.UtilizarCredencialesActuales = True
    End Sub

    Public Function ServiceVersion() As Version
      Try
        Return New Version(Me.XmlConfig.SelectSingleValue("serviceVersion"))
      Catch ex As Exception
        Return Nothing
      End Try
    End Function

    ''' <summary>
    ''' Turns the logo48 configuration text into a bitmap using Graficos.
    ''' </summary>
    Public Function Logo48() As System.Drawing.Bitmap
      Return Graficos.StringToBitmap(Me.XmlConfig.SelectSingleValue("logo48"))
    End Function

    ''' <summary>
    ''' Reads transportCredentialType under Transport security and messageCredentialType otherwise.
    ''' Only Windows, UserName and InheritedFromHost count as a usable configuration; any other
    ''' text, or no value, fails.
    ''' </summary>
    Public Function EsDescargaConfiguracionCorrecta() As Boolean
      Dim val As String = XmlConfig.SelectSingleValue(If(Me.SecurityMode() = ServiceModel.SecurityMode.Transport, "transportCredentialType", "messageCredentialType"))
      Return val = "Windows" Or val = "UserName" Or val = "InheritedFromHost"
    End Function

    Public Function LoadingError() As String
      Return Me.XmlConfig.Item("loadingError")
    End Function

    ''' <summary>
    ''' Uses the same key as EsDescargaConfiguracionCorrecta and is true only for the exact text
    ''' "Windows".
    ''' </summary>
    Public Function EsAutentificacionWindows() As Boolean
      Return XmlConfig.SelectSingleValue(If(Me.SecurityMode() = ServiceModel.SecurityMode.Transport, "transportCredentialType", "messageCredentialType")) = "Windows"
    End Function


    ''' <summary>
    ''' Builds a new client from configuration each time it is called. Explicit Usuario/Password go
    ''' in only when current credentials are not used. Windows authentication allows delegation;
    ''' otherwise a declared self-signed certificate turns off revocation checking.
    ''' </summary>
    Private Function NuevoServicio() As SydadexService.SydadexServiceClient
      Dim ws As New SydadexService.SydadexServiceClient(Me.EndpointBinding, Me.EndpointAddress)

      If Not Me.UtilizarCredencialesActuales Then
        If EsAutentificacionWindows() Then
          ws.ClientCredentials.Windows.ClientCredential.UserName = Me.Usuario
          ws.ClientCredentials.Windows.ClientCredential.Password = Me.Password
        Else
          ws.ClientCredentials.UserName.UserName = Me.Usuario
          ws.ClientCredentials.UserName.Password = Me.Password
        End If
      End If

      If EsAutentificacionWindows() Then
        ws.ClientCredentials.Windows.AllowedImpersonationLevel = Security.Principal.TokenImpersonationLevel.Delegation
      ElseIf EsCertificadoAutofirmado() Then
        ws.ClientCredentials.ServiceCertificate.Authentication.RevocationMode = System.Security.Cryptography.X509Certificates.X509RevocationMode.NoCheck
      End If

      Return ws

    End Function

    ''' <summary>
    ''' Runs validation, authentication, the session and Repo creation in that order. It returns the
    ''' Repo only when the connected user is active. Every other path reports through BoxBI and
    ''' returns Nothing.
    ''' </summary>
    Public Function DescargarRepo() As Repo

      ' Clears the cached configuration after a failed check, so the next XmlConfig access
      ' downloads it again and the check below uses fresh data.
      If Not EsDescargaConfiguracionCorrecta() Then Me._XmlConfig = Nothing

      If Not EsDescargaConfiguracionCorrecta() Then
        Dim sb As New StringBuilder
        sb.AppendLine("No se ha podido establecer conexión con el servidor. Es posible que el nombre del servidor sea incorrecto o que no esté operativo en este momento.")
        sb.AppendLine()
        sb.AppendLine("Consulte con el administrador del sistema.")
        BoxBI.Mensaje(SydadexMensaje.Critico(sb.ToString))
        Return Nothing
      ElseIf Not UtilizarCredencialesActuales And Me.Usuario = "" Then
        Dim sb As New StringBuilder
        sb.AppendLine("Debe especificar el nombre de usuario.")
        BoxBI.Mensaje(SydadexMensaje.Critico(sb.ToString))
        Return Nothing
      End If

      'Creamos un servicio para validar el usuario
      Repo.SetSegundosTimeout(Me.SendReceiveTimeout)
      ' The configured size and timeout are stored through Repo before NuevoServicio runs, because
      ' EndpointBinding reads them back with GetMaxMessageSizeMb and GetSegundosTimeout.
      Repo.SetMaxMessageSizeMb(Me.MaxReceivedMessageSize)
      Dim ws As SydadexService.SydadexServiceClient = NuevoServicio()
      Dim usuarioAutorizado As Boolean = False

      Try
        ws.Open()
        ws.UsuarioAutentificado() 'Esto creo que es para forzar una conexión de esas que no se ven...
        usuarioAutorizado = ws.UsuarioAutorizado()

      Catch ex As ServiceModel.Security.SecurityNegotiationException
        ' Both security exception types get the check-your-credentials text. Any other exception
        ' gets a generic text with its message.
        Dim sb As New StringBuilder
        sb.AppendLine("No se ha podido establecer la conexión.")
        sb.AppendLine()
        sb.AppendLine("Verifique que el usuario y la contraseña sean correctos.")
        BoxBI.Mensaje(SydadexMensaje.Critico(sb.ToString), ex)
        ' Aborting moves the client out of Opened, so the State check below fails and the method
        ' returns Nothing.
        ws.Abort()

      Catch ex As ServiceModel.Security.MessageSecurityException
        Dim sb As New StringBuilder
        sb.AppendLine("No se ha podido establecer la conexión.")
        sb.AppendLine()
        sb.AppendLine("Verifique que el usuario y la contraseña sean correctos.")
        BoxBI.Mensaje(SydadexMensaje.Critico(sb.ToString), ex)
        ws.Abort()

      Catch ex As Exception
        Dim sb As New StringBuilder
        sb.AppendLine("No se ha podido establecer conexión con el servidor. Consulte con el administrador del sistema.")
        sb.AppendLine()
        sb.AppendLine(ex.Message)
        BoxBI.Mensaje(SydadexMensaje.Critico(sb.ToString), ex)
        ws.Abort()

      End Try

      If ws.State = ServiceModel.CommunicationState.Opened Then
        If usuarioAutorizado Then

          'Estamos conectados y el usuario está autorizado
          Dim dsBingo As SydadexService.dsBingo
          Try
            ' The session is opened with the current Windows identity name and this assembly's
            ' four-part version, whatever Usuario holds.
            Dim usu As String = System.Security.Principal.WindowsIdentity.GetCurrent.Name
            dsBingo = ws.AbrirSesion(usu, Me.GetType.Assembly.GetName().Version.ToString(4))
            ' Turns on constraint checking for the returned dataset.
            dsBingo.EnforceConstraints = True
          Catch ex As Exception
            Dim sb As New StringBuilder
            sb.AppendLine("No es posible establecer la conexión con el servidor de Sydadex Classic.")
            sb.AppendLine()
            sb.AppendLine(ex.Message)
            BoxBI.Mensaje(SydadexMensaje.Critico(sb.ToString), ex)
            dsBingo = Nothing
          End Try

          If dsBingo IsNot Nothing Then
            Try
              'Creamos el repositorio!!
              Dim r As New Repo(Me, ws, dsBingo)
              ' Assigned before the user check, so the property stays set even when the user turns
              ' out to be inactive and Nothing is returned.
              Me.Repo = r
              Dim usuarioConectado As Usuario = r.UsuarioConectado

              ' A missing user and an inactive user both get only an info message, then fall
              ' through to the abort below.
              If usuarioConectado Is Nothing Then
                BoxBI.MensajeInfo("Ha ocurrido un problema imprevisto durante la validación del usuario.")
              ElseIf usuarioConectado.Activo Then
                'Devolvemos el repositorio!!
                Return r
              Else
                Dim sb As New StringBuilder
                sb.AppendLine("Esta cuenta de usuario no está activa o no tiene permisos para acceder a este repositorio.")
                sb.AppendLine()
                sb.AppendLine("Consulte con el administrador del sistema.")
                BoxBI.Mensaje(SydadexMensaje.Info(sb.ToString))
              End If
            Catch ex As Exception
              Dim sb As New StringBuilder
              sb.AppendLine("No ha podido crearse el repositorio. Ha ocurrido un error inesperado.")
              sb.AppendLine()
              sb.AppendLine("Consulte con el administrador del sistema.")
              BoxBI.Mensaje(SydadexMensaje.Critico(sb.ToString), ex)
            End Try
          End If
        Else
          BoxBI.Mensaje(SydadexMensaje.Info("El usuario no tiene cuenta en Bingo."))
        End If
      End If

      ' Every failure path ends here. On success, the client handed to Repo is never stored in
      ' _BingoWebService, so the first BingoWebService access finds no connection and reconnects
      ' with a new client.
      ws.Abort()
      Return Nothing

    End Function

    Public Property Repo As Repo
      Get
        Return _Repo
      End Get
      Set(value As Repo)
        _Repo = value
      End Set
    End Property

    ''' <summary>
    ''' Devuelve una instancia de un WebService correctamente configurado
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property BingoWebService() As SydadexService.SydadexServiceClient
      Get

        ' When connected and the last access was more than 3 minutes ago (for example 4 minutes,
        ' and 4 > 3), the property pings the service; any exception marks the connection as lost.
        If ConConexion And Now.Subtract(Me.FecUltimaConexion).TotalMinutes > 3 Then
          'Si llevamos unos minutos sin pasar por aqu¿, ¿podr¿a ser que se hubiese caido la conexi¿n.
          'Comprobamos que a¿n estamos conectados

          Try
            _BingoWebService.UsuarioAutentificado()
          Catch ex As Exception
            Me.ConConexion = False
          End Try
        End If

        ' Reconectar's result is not checked. If it fails, the previous client value, which may be
        ' Nothing, is returned.
        If Not ConConexion Then
          Reconectar()
        End If

        ' Updated on every access, including one where reconnection failed.
        Me.FecUltimaConexion = Now
        Return Me._BingoWebService
      End Get
    End Property

    ''' <summary>
    ''' Builds, opens and pings a new client before touching the old one. Only after all three
    ''' succeed is the old client aborted and replaced. Any failure is reported, leaves the flag
    ''' false and returns it.
    ''' </summary>
    Friend Function Reconectar() As Boolean

      Dim linea As Framework.Reflection.LineaLog = Nothing
      If Me.Repo IsNot Nothing Then linea = Me.Repo.LogComunicaciones.IniciaProceso("Intento de reconexión")

      Dim ws As SydadexService.SydadexServiceClient = Nothing
      Try

        ws = NuevoServicio()
        ws.Open()
        ws.UsuarioAutentificado()

        'Asignamos el WS al servicio
        If _BingoWebService IsNot Nothing Then _BingoWebService.Abort()
        ' The swap happens only after the new client has answered the ping.
        _BingoWebService = ws
        ' The flag mirrors the new client's state rather than being set to a literal true.
        Me.ConConexion = ws.State = ServiceModel.CommunicationState.Opened

      Catch ex As Exception

        Dim sb As New StringBuilder
        sb.AppendLine(Cadena.Format("Se ha perdido la conexión con el servidor web {0}.", Me.ServidorWeb.AbsoluteUri))
        sb.AppendLine()
        sb.AppendLine(ex.Message)
        BoxBI.Mensaje(SydadexMensaje.Critico(sb.ToString))

        If ws IsNot Nothing Then ws.Abort()
        Me.ConConexion = False

      Finally
        ' Closes the log line on both the success path and the failure path.
        If linea IsNot Nothing Then linea.Fin()
      End Try

      Return Me.ConConexion

    End Function
    Private _ConConexion As Boolean = False

    ''' <summary>
    ''' The getter overrides the stored flag. With no client, or with a Faulted client, it always
    ''' returns false; otherwise it returns the last value set.
    ''' </summary>
    Friend Property ConConexion() As Boolean
      Get
        'Si no tenemos el objeto informado, es que no hay conexión
        If _BingoWebService Is Nothing Then Return False

        'Si el objeto está dañado, podemos asegurar que no hay conexión, pues debe ser destruido y recreado.
        If _BingoWebService.State = ServiceModel.CommunicationState.Faulted Then Return False

        Return _ConConexion
      End Get
      Set(value As Boolean)
        _ConConexion = value

      End Set
    End Property

#Region "Datos"

    ''' <summary>
    ''' True only when certificateName is non-empty and selfsignedCertificate is exactly "Yes".
    ''' </summary>
    Private Function EsCertificadoAutofirmado() As Boolean
      Dim cert As String = Me.XmlConfig.SelectSingleValue("certificateName")
      Dim self As String = Me.XmlConfig.SelectSingleValue("selfsignedCertificate")
      Return cert <> "" And self = "Yes"
    End Function

    Private _XmlConfig As XmlNodeEasy
    ''' <summary>
    ''' Downloads Configuration.ashx from ServidorWeb on first access and caches the result until
    ''' DescargarRepo clears it.
    ''' </summary>
    Private ReadOnly Property XmlConfig() As XmlNodeEasy
      Get
        If _XmlConfig Is Nothing Then
          _XmlConfig = New XmlNodeEasy(Me.ServidorWeb(), "Configuration.ashx")
        End If
        Return _XmlConfig
      End Get
    End Property

    ''' <summary>
    ''' A missing or unrecognised securityMode gives None. For example, "Transport" gives
    ''' SecurityMode.Transport.
    ''' </summary>
    Private Function SecurityMode() As ServiceModel.SecurityMode
      Dim sm As ServiceModel.SecurityMode = ServiceModel.SecurityMode.None
      If Not [Enum].TryParse(Of ServiceModel.SecurityMode)(XmlConfig.SelectSingleValue("securityMode"), sm) Then
        sm = ServiceModel.SecurityMode.None
      End If
      Return sm
    End Function

    ''' <summary>
    ''' Credential types that fail to parse fall back to None. Only the exact text "wsHttpBinding"
    ''' selects WSHttpBinding; any other value, or no value, selects BasicHttpBinding.
    ''' </summary>
    Private Function EndpointBinding() As ServiceModel.Channels.Binding

      'Leemos los tipos de autentificacion disponibles
      Dim mct As ServiceModel.MessageCredentialType = ServiceModel.MessageCredentialType.None
      If Not [Enum].TryParse(Of ServiceModel.MessageCredentialType)(XmlConfig.SelectSingleValue("messageCredentialType"), mct) Then
        mct = ServiceModel.MessageCredentialType.None
      End If

      Dim hct As ServiceModel.HttpClientCredentialType = ServiceModel.HttpClientCredentialType.None
      If Not [Enum].TryParse(Of ServiceModel.HttpClientCredentialType)(XmlConfig.SelectSingleValue("transportCredentialType"), hct) Then
        hct = ServiceModel.HttpClientCredentialType.None
      End If

      Dim r As ServiceModel.Channels.Binding = Nothing
      Dim binding As String = XmlConfig.SelectSingleValue("binding")
      ' Converts megabytes with a factor of 1,000,000, so the default of 30 gives 30,000,000
      ' bytes.
      Dim bytesMaxSize As Long = Repo.GetMaxMessageSizeMb * 1000000

      If binding = "wsHttpBinding" Then
        Dim x As New ServiceModel.WSHttpBinding
        x.Security.Mode = Me.SecurityMode
        x.Security.Message.ClientCredentialType = mct
        x.Security.Transport.ClientCredentialType = hct

        x.MaxReceivedMessageSize = bytesMaxSize

        r = x
      Else
        Dim x As New ServiceModel.BasicHttpBinding
        ' The cast maps by numeric value; the four SecurityMode members match the same-named
        ' BasicHttpSecurityMode members.
        x.Security.Mode = CType(Me.SecurityMode, ServiceModel.BasicHttpSecurityMode)
        ' BasicHttpBinding has only UserName and Certificate message credentials, so every value
        ' other than Certificate becomes UserName.
        x.Security.Message.ClientCredentialType = If(mct = ServiceModel.MessageCredentialType.Certificate, ServiceModel.BasicHttpMessageCredentialType.Certificate, ServiceModel.BasicHttpMessageCredentialType.UserName)
        x.Security.Transport.ClientCredentialType = hct

        x.MaxReceivedMessageSize = bytesMaxSize

        r = x
      End If

      ' Open and close timeouts are fixed at 30 seconds. Send and receive use the stored setting,
      ' so a setting of 120 gives 2 minutes.
      Dim time As New TimeSpan(0, 0, 30)
      r.OpenTimeout = time
      r.CloseTimeout = time

      r.SendTimeout = New TimeSpan(0, 0, Repo.GetSegundosTimeout)
      r.ReceiveTimeout = New TimeSpan(0, 0, Repo.GetSegundosTimeout)

      Return r

    End Function

    ''' <summary>
    ''' The endpoint is Sydadex.svc under ServidorWeb. Windows authentication uses no identity;
    ''' otherwise the certificate identity is attached, and it may be Nothing.
    ''' </summary>
    Private Function EndpointAddress() As ServiceModel.EndpointAddress

      Dim uri As Uri = Framework.General.Cadena.UrlCombine(Me.ServidorWeb, "Sydadex.svc")
      If EsAutentificacionWindows() Then Return New ServiceModel.EndpointAddress(uri)
      Return New ServiceModel.EndpointAddress(uri, Me.CertificateIdentity())
    End Function

    ''' <summary>
    ''' An empty certificate value, invalid base64, or bytes that are not a valid certificate all
    ''' give Nothing.
    ''' </summary>
    Private Function CertificateIdentity() As ServiceModel.EndpointIdentity
      Dim base64 As String = XmlConfig.SelectSingleValue("certificate")

      If base64 <> "" Then
        Try
          Dim er2 As ServiceModel.EndpointIdentity = ServiceModel.EndpointIdentity.CreateX509CertificateIdentity(New System.Security.Cryptography.X509Certificates.X509Certificate2(System.Convert.FromBase64String(base64)))
          Return er2
        Catch ex As Exception
          Return Nothing
        End Try
      End If

      Return Nothing

    End Function

    ''' <summary>
    ''' The size is in megabytes and defaults to 30 when missing or not numeric. CInt rounds, so
    ''' "12.6" gives 13.
    ''' </summary>
    Private Function MaxReceivedMessageSize() As Integer
      Dim val As String = Me.XmlConfig.SelectSingleValue("MaxReceivedMessageSize")
      If val IsNot Nothing AndAlso IsNumeric(val) Then Return CInt(val)
      Return 30
    End Function
    ''' <summary>
    ''' The timeout is in seconds and defaults to 30 when missing or not numeric.
    ''' </summary>
    Private Function SendReceiveTimeout() As Integer
      Dim val As String = Me.XmlConfig.SelectSingleValue("SendReceiveTimeout")
      If val IsNot Nothing AndAlso IsNumeric(val) Then Return CInt(val)
      Return 30
    End Function


#End Region


  End Class

End Namespace
