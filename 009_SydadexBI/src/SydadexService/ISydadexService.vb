' Declares the service contract through which the client opens and closes sessions, downloads
' records and saves changes, and also queries version, paths, ids and scheduled tasks. Nearly
' every operation takes one request object and returns one response object, so parameters and
' results travel as message classes rather than separate arguments. UsuarioAutorizado is the
' exception: it takes no argument and returns a Boolean directly. Each operation uses
' XmlSerializerFormat, so its messages are serialized with XmlSerializer, and SupportFaults lets
' faults travel with the same serializer.
Imports System.ServiceModel

Namespace SydadexService
''' <summary>
''' Interfaz que publica Sydadex para modificación de sus datos por parte del cliente
''' </summary>
''' <remarks></remarks>
<ServiceContract(ConfigurationName:="SydadexService.ISydadexService")> _
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")> _
Public Interface ISydadexService

    ''' <summary>
    ''' The Action and ReplyAction strings identify the request and reply messages that WCF uses for
    ''' dispatch, so they must be identical on client and server. Renaming the method without
    ''' keeping these strings breaks calls between both sides. The same rule holds for every
    ''' operation below. ConfigurationName on the interface is the contract name by which the
    ''' endpoint configuration refers to this contract, so a client or host configuration must use
    ''' that exact name.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISydadexService/AbrirSesion", ReplyAction:="http://tempuri.org/ISydadexService/AbrirSesionResponse"), XmlSerializerFormat(SupportFaults:=True)> _
    Function AbrirSesion(ByVal request As SydadexService.AbrirSesionRequest) As SydadexService.AbrirSesionResponse

    <OperationContract(Action:="http://tempuri.org/ISydadexService/DownloadRegistros", ReplyAction:="http://tempuri.org/ISydadexService/DownloadRegistrosResponse"), XmlSerializerFormat(SupportFaults:=True)> _
    Function DownloadRegistros(ByVal request As SydadexService.DownloadRegistrosRequest) As SydadexService.DownloadRegistrosResponse

    <OperationContract(Action:="http://tempuri.org/ISydadexService/ZipConsulta", ReplyAction:="http://tempuri.org/ISydadexService/ZipConsultaResponse"), XmlSerializerFormat(SupportFaults:=True)> _
    Function ZipConsulta(ByVal request As SydadexService.ZipConsultaRequest) As SydadexService.ZipConsultaResponse

    <OperationContract(Action:="http://tempuri.org/ISydadexService/GuardarCambios", ReplyAction:="http://tempuri.org/ISydadexService/GuardarCambiosResponse"), XmlSerializerFormat(SupportFaults:=True)> _
    Function GuardarCambios(ByVal request As SydadexService.GuardarCambiosRequest) As SydadexService.GuardarCambiosResponse

    <OperationContract(Action:="http://tempuri.org/ISydadexService/CerrarSesion", ReplyAction:="http://tempuri.org/ISydadexService/CerrarSesionResponse"), XmlSerializerFormat(SupportFaults:=True)> _
    Function CerrarSesion(ByVal request As SydadexService.CerrarSesionRequest) As SydadexService.CerrarSesionResponse

    <OperationContract(Action:="http://tempuri.org/ISydadexService/UsuarioAutentificado", ReplyAction:="http://tempuri.org/ISydadexService/UsuarioAutentificadoResponse"), XmlSerializerFormat(SupportFaults:=True)> _
    Function UsuarioAutentificado(ByVal request As SydadexService.UsuarioAutentificadoRequest) As SydadexService.UsuarioAutentificadoResponse

    ''' <summary>
    ''' Unlike the others, this operation has no request message, so no input crosses the wire. Its
    ''' reply is a bare Boolean that the XML serializer writes into the response.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISydadexService/UsuarioAutorizado", ReplyAction:="http://tempuri.org/ISydadexService/UsuarioAutorizadoResponse"), XmlSerializerFormat(SupportFaults:=True)> _
    Function UsuarioAutorizado() As Boolean

    <OperationContract(Action:="http://tempuri.org/ISydadexService/ComprobarConexion", ReplyAction:="http://tempuri.org/ISydadexService/ComprobarConexionResponse"), XmlSerializerFormat(SupportFaults:=True)> _
    Function ComprobarConexion(ByVal request As SydadexService.ComprobarConexionRequest) As SydadexService.ComprobarConexionResponse

    <OperationContract(Action:="http://tempuri.org/ISydadexService/Version", ReplyAction:="http://tempuri.org/ISydadexService/VersionResponse"), XmlSerializerFormat(SupportFaults:=True)> _
    Function Version(ByVal request As SydadexService.VersionRequest) As SydadexService.VersionResponse

    ''' <summary>
    ''' This request and response pair follows the same pattern as the rest. Adding members to a
    ''' request class changes its XML shape, so client and server must share the same message
    ''' classes.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISydadexService/VerificarDescargaRepo", ReplyAction:="http://tempuri.org/ISydadexService/VerificarDescargaRepoResponse"), XmlSerializerFormat(SupportFaults:=True)> _
    Function VerificarDescargaRepo(ByVal request As SydadexService.VerificarDescargaRepoRequest) As SydadexService.VerificarDescargaRepoResponse

    <OperationContract(Action:="http://tempuri.org/ISydadexService/TestConexion", ReplyAction:="http://tempuri.org/ISydadexService/TestConexionResponse"), XmlSerializerFormat(SupportFaults:=True)> _
    Function TestConexion(ByVal request As SydadexService.TestConexionRequest) As SydadexService.TestConexionResponse

    <OperationContract(Action:="http://tempuri.org/ISydadexService/LocalPath", ReplyAction:="http://tempuri.org/ISydadexService/LocalPathResponse"), XmlSerializerFormat(SupportFaults:=True)> _
    Function LocalPath(ByVal request As SydadexService.LocalPathRequest) As SydadexService.LocalPathResponse

    <OperationContract(Action:="http://tempuri.org/ISydadexService/NuevoID", ReplyAction:="http://tempuri.org/ISydadexService/NuevoIDResponse"), XmlSerializerFormat(SupportFaults:=True)> _
    Function NuevoID(ByVal request As SydadexService.NuevoIDRequest) As SydadexService.NuevoIDResponse

    <OperationContract(Action:="http://tempuri.org/ISydadexService/GUIDS", ReplyAction:="http://tempuri.org/ISydadexService/GUIDSResponse"), XmlSerializerFormat(SupportFaults:=True)> _
    Function GUIDS(ByVal request As SydadexService.GUIDSRequest) As SydadexService.GUIDSResponse

    ''' <summary>
    ''' Each operation is a single request–reply exchange. The contract marks none of them as
    ''' one-way, so the caller waits for the response or for a fault.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISydadexService/EjecutarTareasProgramadas", ReplyAction:="http://tempuri.org/ISydadexService/EjecutarTareasProgramadasResponse"), XmlSerializerFormat(SupportFaults:=True)> _
    Function EjecutarTareasProgramadas(ByVal request As SydadexService.EjecutarTareasProgramadasRequest) As SydadexService.EjecutarTareasProgramadasResponse

    <OperationContract(Action:="http://tempuri.org/ISydadexService/EstadoPlanificaciones", ReplyAction:="http://tempuri.org/ISydadexService/EstadoPlanificacionesResponse"), XmlSerializerFormat(SupportFaults:=True)> _
    Function EstadoPlanificaciones(ByVal request As SydadexService.EstadoPlanificacionesRequest) As SydadexService.EstadoPlanificacionesResponse

End Interface

End Namespace
