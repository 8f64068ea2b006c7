Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.ServiceModel
Imports System.Xml.Serialization


Namespace SydadexService
    
    ''' <summary>
    ''' The wrapper name and namespace must match the service's message, or the service will not
    ''' recognise the request.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="EstadoPlanificaciones", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class EstadoPlanificacionesRequest
        
        ''' <summary>
        ''' The session is sent here as an Integer, unlike the other operations, which take a
        ''' GuidSesion string.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public sesion As Integer
        
        ''' <summary>
        ''' The parameterless constructor lets WCF create the message when reading it. It leaves
        ''' sesion at 0.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Builds the request with the session already set. The plain EstadoPlanificaciones
        ''' overload further down uses the parameterless constructor and assigns sesion afterwards
        ''' instead, and both routes produce the same message.
        ''' </summary>
        Public Sub New(ByVal sesion As Integer)
            MyBase.New
            ' Me is needed because the parameter has the same name as the field. Without it the
            ' parameter would be assigned to itself and the field would stay at 0.
            Me.sesion = sesion
        End Sub
    End Class
    
    ''' <summary>
    ''' IsWrapped makes the reply body a single EstadoPlanificacionesResponse element in the tempuri
    ''' namespace, with the result nested inside it. Both names must match what the service writes,
    ''' or the result is not read. EditorBrowsable Advanced hides the type from default completion
    ''' lists, because callers normally go through the plain overload.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="EstadoPlanificacionesResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class EstadoPlanificacionesResponse
        
        ''' <summary>
        ''' With IsNullable a Nothing result travels as a nil element rather than being left out,
        ''' and reading it back gives Nothing.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0), System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public EstadoPlanificacionesResult As dsPlanificaciones
        
        ''' <summary>
        ''' Used when a reply is read. EstadoPlanificacionesResult stays Nothing until the reply is
        ''' deserialized into it.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given dataset reference as the result. Passing Nothing leaves the same state
        ''' as the parameterless constructor.
        ''' </summary>
        Public Sub New(ByVal EstadoPlanificacionesResult As dsPlanificaciones)
            MyBase.New
            Me.EstadoPlanificacionesResult = EstadoPlanificacionesResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Each operation appears twice. One member takes the request and response wrappers and is
    ''' hidden from IntelliSense. The other is a plain overload that builds the wrapper and unpacks
    ''' the result. One instance holds one channel. After a communication fault that channel is
    ''' faulted, and a new client must be created.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class SydadexServiceClient
        Inherits System.ServiceModel.ClientBase(Of Global.Sydadex.BI.SydadexService.ISydadexService)
        Implements Global.Sydadex.BI.SydadexService.ISydadexService
        
        ''' <summary>
        ''' Uses the endpoint for this contract in the configuration file. It throws if there is
        ''' none, or more than one.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The name selects one endpoint element for this contract in the configuration file.
        ''' ClientBase throws if no element has that name.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' The address replaces the one in the named configuration, while the binding still comes
        ''' from that configuration.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Works like the string form, but an EndpointAddress object can also carry an endpoint
        ''' identity and address headers, which a bare string cannot express.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration file. The binding and address must both match the service.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            ' The channel factory is built from these two objects alone, so no behaviours come
            ' from configuration. Any that are needed must be added through Endpoint before the
            ' client opens.
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Wrapper-level form. It passes the request object straight to the channel and returns the
        ''' raw response, so a caller can set or read every message member directly.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function AbrirSesion(ByVal request As Global.Sydadex.BI.SydadexService.AbrirSesionRequest) As Global.Sydadex.BI.SydadexService.AbrirSesionResponse Implements Global.Sydadex.BI.SydadexService.ISydadexService.AbrirSesion
            ' Using Channel opens the client on first use if Open has not been called. The first
            ' operation on a new client therefore also bears the cost of setting up the
            ' connection.
            Return MyBase.Channel.AbrirSesion(request)
        End Function
        
        ''' <summary>
        ''' Copies the two arguments into a fresh request wrapper, sends it, and returns only the
        ''' result dataset. A new request object is allocated on each call, so no message state
        ''' carries over between calls.
        ''' </summary>
        Public Function AbrirSesion(ByVal usuario As String, ByVal version As String) As dsBingo
            Dim inValue As Global.Sydadex.BI.SydadexService.AbrirSesionRequest = New Global.Sydadex.BI.SydadexService.AbrirSesionRequest()
            inValue.usuario = usuario
            inValue.version = version
            ' Calling through the interface reaches the implementing member whatever its public
            ' name. This matters for TestConexion and GUIDS below, whose implementations have
            ' prefixed names.
            Dim retVal As Global.Sydadex.BI.SydadexService.AbrirSesionResponse = CType(Me,Global.Sydadex.BI.SydadexService.ISydadexService).AbrirSesion(inValue)
            ' The response wrapper is unpacked without a check for Nothing.
            Return retVal.AbrirSesionResult
        End Function
        
        ''' <summary>
        ''' Unlike AbrirSesion, this operation and most later ones carry a GuidSesion string. The
        ''' client stores no session value of its own, so the caller must pass it on every call.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DownloadRegistros(ByVal request As Global.Sydadex.BI.SydadexService.DownloadRegistrosRequest) As Global.Sydadex.BI.SydadexService.DownloadRegistrosResponse Implements Global.Sydadex.BI.SydadexService.ISydadexService.DownloadRegistros
            Return MyBase.Channel.DownloadRegistros(request)
        End Function
        
        ''' <summary>
        ''' The subtablas array is sent as given, including Nothing or an empty array.
        ''' </summary>
        Public Function DownloadRegistros(ByVal GuidSesion As String, ByVal tablename As String, ByVal id As Integer, ByVal subtablas() As String) As dsBingo
            Dim inValue As Global.Sydadex.BI.SydadexService.DownloadRegistrosRequest = New Global.Sydadex.BI.SydadexService.DownloadRegistrosRequest()
            inValue.GuidSesion = GuidSesion
            inValue.tablename = tablename
            ' id is an Integer, so it is always present in the message. A value of 0 reaches the
            ' service as 0, not as a missing value.
            inValue.id = id
            inValue.subtablas = subtablas
            ' Blocks until the reply arrives or the binding's send timeout expires. A SOAP fault
            ' from the service surfaces as a FaultException, and a transport problem as a
            ' CommunicationException or TimeoutException.
            Dim retVal As Global.Sydadex.BI.SydadexService.DownloadRegistrosResponse = CType(Me,Global.Sydadex.BI.SydadexService.ISydadexService).DownloadRegistros(inValue)
            Return retVal.DownloadRegistrosResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function ZipConsulta(ByVal request As Global.Sydadex.BI.SydadexService.ZipConsultaRequest) As Global.Sydadex.BI.SydadexService.ZipConsultaResponse Implements Global.Sydadex.BI.SydadexService.ISydadexService.ZipConsulta
            Return MyBase.Channel.ZipConsulta(request)
        End Function
        
        ''' <summary>
        ''' ci is serialized into the request, so the service works on a copy. Anything the service
        ''' does to it is not reflected in the caller's ConexionInfo instance.
        ''' </summary>
        Public Function ZipConsulta(ByVal GuidSesion As String, ByVal ci As ConexionInfo) As RespuestaWeb
            Dim inValue As Global.Sydadex.BI.SydadexService.ZipConsultaRequest = New Global.Sydadex.BI.SydadexService.ZipConsultaRequest()
            ' GuidSesion is passed unchanged. An empty or Nothing string is not rejected here and
            ' goes to the service as it is.
            inValue.GuidSesion = GuidSesion
            inValue.ci = ci
            Dim retVal As Global.Sydadex.BI.SydadexService.ZipConsultaResponse = CType(Me,Global.Sydadex.BI.SydadexService.ISydadexService).ZipConsulta(inValue)
            Return retVal.ZipConsultaResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GuardarCambios(ByVal request As Global.Sydadex.BI.SydadexService.GuardarCambiosRequest) As Global.Sydadex.BI.SydadexService.GuardarCambiosResponse Implements Global.Sydadex.BI.SydadexService.ISydadexService.GuardarCambios
            Return MyBase.Channel.GuardarCambios(request)
        End Function
        
        ''' <summary>
        ''' The whole dataset is serialized into the request, so the message grows with the size of
        ''' ds.
        ''' </summary>
        Public Function GuardarCambios(ByVal GuidSesion As String, ByVal ds As dsBingo, ByVal Tabla As String, ByVal id As Integer) As RespuestaWeb
            Dim inValue As Global.Sydadex.BI.SydadexService.GuardarCambiosRequest = New Global.Sydadex.BI.SydadexService.GuardarCambiosRequest()
            inValue.GuidSesion = GuidSesion
            ' Only the reference is stored here. The dataset is serialized when the call below
            ' sends the message, so changes made to ds after that call returns do not affect what
            ' was sent.
            inValue.ds = ds
            inValue.Tabla = Tabla
            ' Tabla and id travel alongside the dataset as separate members. The client does not
            ' check that they refer to anything inside ds.
            inValue.id = id
            Dim retVal As Global.Sydadex.BI.SydadexService.GuardarCambiosResponse = CType(Me,Global.Sydadex.BI.SydadexService.ISydadexService).GuardarCambios(inValue)
            Return retVal.GuardarCambiosResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CerrarSesion(ByVal request As Global.Sydadex.BI.SydadexService.CerrarSesionRequest) As Global.Sydadex.BI.SydadexService.CerrarSesionResponse Implements Global.Sydadex.BI.SydadexService.ISydadexService.CerrarSesion
            Return MyBase.Channel.CerrarSesion(request)
        End Function
        
        ''' <summary>
        ''' This is a Sub, but the call still waits for the service's reply and discards it. A
        ''' failure on the service side still surfaces as an exception.
        ''' </summary>
        Public Sub CerrarSesion(ByVal GuidSesion As String, ByVal ds As dsBingo)
            Dim inValue As Global.Sydadex.BI.SydadexService.CerrarSesionRequest = New Global.Sydadex.BI.SydadexService.CerrarSesionRequest()
            inValue.GuidSesion = GuidSesion
            ' ds is sent with the closing call too, so closing with a large dataset costs the same
            ' serialization as GuardarCambios does.
            inValue.ds = ds
            CType(Me,Global.Sydadex.BI.SydadexService.ISydadexService).CerrarSesion(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UsuarioAutentificado(ByVal request As Global.Sydadex.BI.SydadexService.UsuarioAutentificadoRequest) As Global.Sydadex.BI.SydadexService.UsuarioAutentificadoResponse Implements Global.Sydadex.BI.SydadexService.ISydadexService.UsuarioAutentificado
            Return MyBase.Channel.UsuarioAutentificado(request)
        End Function
        
        ''' <summary>
        ''' The request wrapper gets no fields set, so the body is only the empty wrapper element.
        ''' The answer can depend only on what the service knows about the caller from outside the
        ''' message body.
        ''' </summary>
        Public Function UsuarioAutentificado() As String
            Dim inValue As Global.Sydadex.BI.SydadexService.UsuarioAutentificadoRequest = New Global.Sydadex.BI.SydadexService.UsuarioAutentificadoRequest()
            Dim retVal As Global.Sydadex.BI.SydadexService.UsuarioAutentificadoResponse = CType(Me,Global.Sydadex.BI.SydadexService.ISydadexService).UsuarioAutentificado(inValue)
            Return retVal.UsuarioAutentificadoResult
        End Function
        
        ''' <summary>
        ''' This operation has no wrapper types and goes straight to the channel.
        ''' </summary>
        Public Function UsuarioAutorizado() As Boolean Implements Global.Sydadex.BI.SydadexService.ISydadexService.UsuarioAutorizado
            ' There is no response wrapper to unpack, so the Boolean comes straight back from the
            ' channel. The call is also not routed through the ISydadexService cast that the other
            ' plain members use.
            Return MyBase.Channel.UsuarioAutorizado
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function ComprobarConexion(ByVal request As Global.Sydadex.BI.SydadexService.ComprobarConexionRequest) As Global.Sydadex.BI.SydadexService.ComprobarConexionResponse Implements Global.Sydadex.BI.SydadexService.ISydadexService.ComprobarConexion
            Return MyBase.Channel.ComprobarConexion(request)
        End Function
        
        ''' <summary>
        ''' Takes no arguments and returns the service's RespuestaWeb. A failure to reach the
        ''' service shows up as an exception, not as a RespuestaWeb value.
        ''' </summary>
        Public Function ComprobarConexion() As RespuestaWeb
            Dim inValue As Global.Sydadex.BI.SydadexService.ComprobarConexionRequest = New Global.Sydadex.BI.SydadexService.ComprobarConexionRequest()
            Dim retVal As Global.Sydadex.BI.SydadexService.ComprobarConexionResponse = CType(Me,Global.Sydadex.BI.SydadexService.ISydadexService).ComprobarConexion(inValue)
            Return retVal.ComprobarConexionResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function Version(ByVal request As Global.Sydadex.BI.SydadexService.VersionRequest) As Global.Sydadex.BI.SydadexService.VersionResponse Implements Global.Sydadex.BI.SydadexService.ISydadexService.Version
            Return MyBase.Channel.Version(request)
        End Function
        
        ''' <summary>
        ''' Returns the version string the service reports. Nothing in this class compares it with
        ''' the version argument passed to AbrirSesion.
        ''' </summary>
        Public Function Version() As String
            Dim inValue As Global.Sydadex.BI.SydadexService.VersionRequest = New Global.Sydadex.BI.SydadexService.VersionRequest()
            Dim retVal As Global.Sydadex.BI.SydadexService.VersionResponse = CType(Me,Global.Sydadex.BI.SydadexService.ISydadexService).Version(inValue)
            Return retVal.VersionResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function VerificarDescargaRepo(ByVal request As Global.Sydadex.BI.SydadexService.VerificarDescargaRepoRequest) As Global.Sydadex.BI.SydadexService.VerificarDescargaRepoResponse Implements Global.Sydadex.BI.SydadexService.ISydadexService.VerificarDescargaRepo
            Return MyBase.Channel.VerificarDescargaRepo(request)
        End Function
        
        ''' <summary>
        ''' Sends an empty request and returns a dataset. Unlike GUIDS and DownloadRegistros, it
        ''' takes no GuidSesion.
        ''' </summary>
        Public Function VerificarDescargaRepo() As dsBingo
            Dim inValue As Global.Sydadex.BI.SydadexService.VerificarDescargaRepoRequest = New Global.Sydadex.BI.SydadexService.VerificarDescargaRepoRequest()
            Dim retVal As Global.Sydadex.BI.SydadexService.VerificarDescargaRepoResponse = CType(Me,Global.Sydadex.BI.SydadexService.ISydadexService).VerificarDescargaRepo(inValue)
            Return retVal.VerificarDescargaRepoResult
        End Function
        
        ''' <summary>
        ''' The public name carries a prefix, so the operation's own name is left to the plain
        ''' overload below. Code outside the class reaches this wrapper form by name only through an
        ''' ISydadexService reference.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function SydadexService_ISydadexService_TestConexion(ByVal request As Global.Sydadex.BI.SydadexService.TestConexionRequest) As Global.Sydadex.BI.SydadexService.TestConexionResponse Implements Global.Sydadex.BI.SydadexService.ISydadexService.TestConexion
            Return MyBase.Channel.TestConexion(request)
        End Function
        
        ''' <summary>
        ''' Unlike ZipConsulta, this sends a ConexionInfo without any GuidSesion.
        ''' </summary>
        Public Function TestConexion(ByVal c As ConexionInfo) As RespuestaWeb
            Dim inValue As Global.Sydadex.BI.SydadexService.TestConexionRequest = New Global.Sydadex.BI.SydadexService.TestConexionRequest()
            inValue.c = c
            Dim retVal As Global.Sydadex.BI.SydadexService.TestConexionResponse = CType(Me,Global.Sydadex.BI.SydadexService.ISydadexService).TestConexion(inValue)
            Return retVal.TestConexionResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LocalPath(ByVal request As Global.Sydadex.BI.SydadexService.LocalPathRequest) As Global.Sydadex.BI.SydadexService.LocalPathResponse Implements Global.Sydadex.BI.SydadexService.ISydadexService.LocalPath
            Return MyBase.Channel.LocalPath(request)
        End Function
        
        Public Function LocalPath() As String
            ' Empty request. The returned path string is whatever the service reports, and this
            ' class does not check it against the local machine.
            Dim inValue As Global.Sydadex.BI.SydadexService.LocalPathRequest = New Global.Sydadex.BI.SydadexService.LocalPathRequest()
            Dim retVal As Global.Sydadex.BI.SydadexService.LocalPathResponse = CType(Me,Global.Sydadex.BI.SydadexService.ISydadexService).LocalPath(inValue)
            Return retVal.LocalPathResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function NuevoID(ByVal request As Global.Sydadex.BI.SydadexService.NuevoIDRequest) As Global.Sydadex.BI.SydadexService.NuevoIDResponse Implements Global.Sydadex.BI.SydadexService.ISydadexService.NuevoID
            Return MyBase.Channel.NuevoID(request)
        End Function
        
        ''' <summary>
        ''' Cantidad goes to the service unchanged, with no check here for zero or negative values.
        ''' The returned Integer is whatever the reply holds.
        ''' </summary>
        Public Function NuevoID(ByVal GuidSesion As String, ByVal Cantidad As Integer) As Integer
            Dim inValue As Global.Sydadex.BI.SydadexService.NuevoIDRequest = New Global.Sydadex.BI.SydadexService.NuevoIDRequest()
            inValue.GuidSesion = GuidSesion
            inValue.Cantidad = Cantidad
            Dim retVal As Global.Sydadex.BI.SydadexService.NuevoIDResponse = CType(Me,Global.Sydadex.BI.SydadexService.ISydadexService).NuevoID(inValue)
            Return retVal.NuevoIDResult
        End Function
        
        ''' <summary>
        ''' Prefixed like the TestConexion wrapper, while the plain GUIDS overload below keeps the
        ''' operation's own name.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function SydadexService_ISydadexService_GUIDS(ByVal request As Global.Sydadex.BI.SydadexService.GUIDSRequest) As Global.Sydadex.BI.SydadexService.GUIDSResponse Implements Global.Sydadex.BI.SydadexService.ISydadexService.GUIDS
            Return MyBase.Channel.GUIDS(request)
        End Function
        
        Public Function GUIDS(ByVal GuidSesion As String) As dsBingo
            Dim inValue As Global.Sydadex.BI.SydadexService.GUIDSRequest = New Global.Sydadex.BI.SydadexService.GUIDSRequest()
            ' GuidSesion is the only input. The returned dataset is taken from the reply without
            ' further processing.
            inValue.GuidSesion = GuidSesion
            Dim retVal As Global.Sydadex.BI.SydadexService.GUIDSResponse = CType(Me,Global.Sydadex.BI.SydadexService.ISydadexService).GUIDS(inValue)
            Return retVal.GUIDSResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EjecutarTareasProgramadas(ByVal request As Global.Sydadex.BI.SydadexService.EjecutarTareasProgramadasRequest) As Global.Sydadex.BI.SydadexService.EjecutarTareasProgramadasResponse Implements Global.Sydadex.BI.SydadexService.ISydadexService.EjecutarTareasProgramadas
            Return MyBase.Channel.EjecutarTareasProgramadas(request)
        End Function
        
        ''' <summary>
        ''' Sends an empty request and waits for the service to finish before returning its String
        ''' reply. If the work runs long on the service, the call can end in the binding's send
        ''' timeout instead.
        ''' </summary>
        Public Function EjecutarTareasProgramadas() As String
            Dim inValue As Global.Sydadex.BI.SydadexService.EjecutarTareasProgramadasRequest = New Global.Sydadex.BI.SydadexService.EjecutarTareasProgramadasRequest()
            Dim retVal As Global.Sydadex.BI.SydadexService.EjecutarTareasProgramadasResponse = CType(Me,Global.Sydadex.BI.SydadexService.ISydadexService).EjecutarTareasProgramadas(inValue)
            Return retVal.EjecutarTareasProgramadasResult
        End Function
        
        ''' <summary>
        ''' The prefix frees the name EstadoPlanificaciones for the Integer overload below. The
        ''' Integer session form comes only from that overload.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function SydadexService_ISydadexService_EstadoPlanificaciones(ByVal request As Global.Sydadex.BI.SydadexService.EstadoPlanificacionesRequest) As Global.Sydadex.BI.SydadexService.EstadoPlanificacionesResponse Implements Global.Sydadex.BI.SydadexService.ISydadexService.EstadoPlanificaciones
            Return MyBase.Channel.EstadoPlanificaciones(request)
        End Function
        
        ''' <summary>
        ''' The session is an Integer here, not a GuidSesion string. The result is Nothing when the
        ''' reply carries a nil element.
        ''' </summary>
        Public Function EstadoPlanificaciones(ByVal sesion As Integer) As dsPlanificaciones
            Dim inValue As Global.Sydadex.BI.SydadexService.EstadoPlanificacionesRequest = New Global.Sydadex.BI.SydadexService.EstadoPlanificacionesRequest()
            ' The Integer is copied into the request as given. 0 or a negative number is sent
            ' without any check on this side.
            inValue.sesion = sesion
            Dim retVal As Global.Sydadex.BI.SydadexService.EstadoPlanificacionesResponse = CType(Me,Global.Sydadex.BI.SydadexService.ISydadexService).EstadoPlanificaciones(inValue)
            Return retVal.EstadoPlanificacionesResult
        End Function
    End Class
End Namespace
