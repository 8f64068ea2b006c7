Option Strict On
Option Explicit On

' The request and response messages of ISydadexService's operations, in the shape of EstadoPlanificaciones
' in Reference.vb.

Namespace SydadexService

    ''' <summary>
    ''' The message pair for opening a session. IsWrapped puts the body members inside one element
    ''' named by WrapperName, in the tempuri.org namespace. Each member becomes a child element
    ''' named after its field, and the children follow their Order values, so usuario comes before
    ''' version. Renaming a field or changing an Order changes the XML the service receives.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="AbrirSesion", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class AbrirSesionRequest

        ''' <summary>
        ''' No Name is given, so the element is called usuario. The field name has to keep matching
        ''' what the service reads.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public usuario As String
        
        ''' <summary>
        ''' Order 1 puts version after usuario. It is a plain String, unrelated to the Version
        ''' operation further down.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public version As String
        
        ''' <summary>
        ''' The parameterless constructor lets a caller build the message empty and then fill its
        ''' public fields one by one, as every message class here does.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Every response wrapper here is named after its operation plus "Response". This one holds a
    ''' single body member that carries the result.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="AbrirSesionResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class AbrirSesionResponse

        ''' <summary>
        ''' The type dsBingo resolves to the subclass in Tipos.vb, which sits in this namespace.
        ''' That subclass adds nothing to DralaZa.dsBingo, so the reply is the repository DataSet.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public AbrirSesionResult As dsBingo
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' The request carries four members, in this order: GuidSesion, tablename, id and subtablas.
    ''' The service reads them by element name and position inside the DownloadRegistros wrapper.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="DownloadRegistros", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class DownloadRegistrosRequest

        ''' <summary>
        ''' The session key travels as a String, not a Guid. Every request in this namespace that
        ''' carries a GuidSesion field gives it Order 0, so it is always the first child of its
        ''' wrapper.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public GuidSesion As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public tablename As String
        
        ''' <summary>
        ''' Integer is a value type, so an id that was never set still goes out as 0 rather than
        ''' being left out.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2)>  _
        Public id As Integer
        
        ''' <summary>
        ''' An array of String names, with Order 3, so it is the last child of the wrapper.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=3)>  _
        Public subtablas As String()
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' The reply has the same shape as AbrirSesionResponse: one dsBingo result under the
    ''' DownloadRegistrosResponse wrapper.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="DownloadRegistrosResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class DownloadRegistrosResponse

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public DownloadRegistrosResult As dsBingo
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' The request pairs the session key with connection details. In this namespace ConexionInfo
    ''' resolves to the class in Tipos.vb, whose XML type name is ConexionInfoServicio, not to
    ''' DralaZa.ConexionInfo.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="ZipConsulta", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class ZipConsultaRequest

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public GuidSesion As String
        
        ''' <summary>
        ''' The field's type is the subclass with AutentificacionWindowsSpecified, so that flag
        ''' decides whether AutentificacionWindows is sent.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public ci As ConexionInfo
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' The result is a RespuestaWeb, so the caller checks TieneError and TextoError before reading
    ''' Tabla.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="ZipConsultaResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class ZipConsultaResponse

        ''' <summary>
        ''' The field holds either the table that was read or the error text, according to the
        ''' RespuestaWeb class in Tipos.vb.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public ZipConsultaResult As RespuestaWeb
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' The request carries four members, in order: the session key, a dsBingo DataSet, a table name
    ''' and an id.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GuardarCambios", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class GuardarCambiosRequest

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public GuidSesion As String
        
        ''' <summary>
        ''' The whole dsBingo DataSet goes in the request body, at Order 1.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public ds As dsBingo
        
        ''' <summary>
        ''' Here Tabla is a String name. It is a different thing from RespuestaWeb.Tabla, which is a
        ''' DataTable.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2)>  _
        Public Tabla As String
        
        ''' <summary>
        ''' Like id in DownloadRegistrosRequest, this value is sent as 0 when it is left unset.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=3)>  _
        Public id As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GuardarCambiosResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class GuardarCambiosResponse

        ''' <summary>
        ''' The answer of the save is a RespuestaWeb, which holds an error flag, error text and a
        ''' DataTable.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public GuardarCambiosResult As RespuestaWeb
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' The request carries the session key and a dsBingo, at Orders 0 and 1.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="CerrarSesion", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class CerrarSesionRequest

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public GuidSesion As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public ds As dsBingo
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' The class declares no body member, so the CerrarSesionResponse wrapper goes out empty and
    ''' the caller gets no value back.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="CerrarSesionResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class CerrarSesionResponse

        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' The class has no members, so the UsuarioAutentificado wrapper element is empty. The request
    ''' carries neither a session key nor a user name.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="UsuarioAutentificado", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class UsuarioAutentificadoRequest

        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="UsuarioAutentificadoResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class UsuarioAutentificadoResponse

        ''' <summary>
        ''' The only thing returned is a String.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public UsuarioAutentificadoResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' The request has no arguments and its wrapper is empty.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="ComprobarConexion", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class ComprobarConexionRequest

        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' The only member of the reply is a RespuestaWeb carrying the check's outcome.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="ComprobarConexionResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class ComprobarConexionResponse

        ''' <summary>
        ''' Callers read TieneError and TextoError from this result, as they do for the other
        ''' RespuestaWeb results.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public ComprobarConexionResult As RespuestaWeb
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' The wrapper element is literally "Version" and the class has no members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="Version", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class VersionRequest

        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="VersionResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class VersionResponse

        ''' <summary>
        ''' The result comes back as a String, not as a version type.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public VersionResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' The request has no arguments and its wrapper is empty.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="VerificarDescargaRepo", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class VerificarDescargaRepoRequest

        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="VerificarDescargaRepoResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class VerificarDescargaRepoResponse

        ''' <summary>
        ''' The result is a dsBingo DataSet, as it is for AbrirSesion, DownloadRegistros and GUIDS.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public VerificarDescargaRepoResult As dsBingo
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Unlike ZipConsultaRequest, this request carries only the connection details, with no session
    ''' key.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="TestConexion", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class TestConexionRequest

        ''' <summary>
        ''' The ConexionInfo type here is the one from Tipos.vb, so AutentificacionWindowsSpecified
        ''' governs whether AutentificacionWindows is sent.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public c As ConexionInfo
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="TestConexionResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class TestConexionResponse

        ''' <summary>
        ''' The result is a RespuestaWeb: the error flag and text when the test fails, and otherwise
        ''' whatever Tabla holds.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public TestConexionResult As RespuestaWeb
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' The request has no arguments and its wrapper is empty.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="LocalPath", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class LocalPathRequest

        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="LocalPathResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class LocalPathResponse

        ''' <summary>
        ''' The path comes back as a plain String.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public LocalPathResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' The request carries the session key, followed by an Integer count at Order 1.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="NuevoID", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class NuevoIDRequest

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public GuidSesion As String
        
        ''' <summary>
        ''' Cantidad is a value type, so leaving it unset sends 0.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public Cantidad As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="NuevoIDResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class NuevoIDResponse

        ''' <summary>
        ''' The reply holds a single Integer, whatever count was asked for in Cantidad.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public NuevoIDResult As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' The session key is the only argument.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GUIDS", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class GUIDSRequest

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public GuidSesion As String
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GUIDSResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class GUIDSResponse

        ''' <summary>
        ''' The result comes back as a dsBingo DataSet.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public GUIDSResult As dsBingo
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' The request has no arguments, not even a session key, and its wrapper is empty.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="EjecutarTareasProgramadas", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class EjecutarTareasProgramadasRequest

        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="EjecutarTareasProgramadasResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class EjecutarTareasProgramadasResponse

        ''' <summary>
        ''' The outcome comes back as a single String.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public EjecutarTareasProgramadasResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
End Namespace
