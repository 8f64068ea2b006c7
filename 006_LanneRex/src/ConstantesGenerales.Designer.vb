Option Strict On
Option Explicit On 



'''<summary>
'''  Clase de recurso fuertemente tipado, para buscar cadenas traducidas, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "15.0.0.0"),  _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
Public Class ConstantesGenerales
    
    Private Shared resourceMan As Global.System.Resources.ResourceManager
    
    Private Shared resourceCulture As Global.System.Globalization.CultureInfo
    
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Friend Sub New()
        MyBase.New
    End Sub
    
    '''<summary>
    '''  Devuelve la instancia de ResourceManager almacenada en caché utilizada por esta clase.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("LanneRex.ConstantesGenerales", GetType(ConstantesGenerales).Assembly)
                resourceMan = temp
            End If
            Return resourceMan
        End Get
    End Property
    
    '''<summary>
    '''  Invalida la propiedad CurrentUICulture del subproceso actual para todas las
    '''  búsquedas de recursos que usan esta clase de recurso fuertemente tipado.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Shared Property Culture() As Global.System.Globalization.CultureInfo
        Get
            Return resourceCulture
        End Get
        Set
            resourceCulture = value
        End Set
    End Property
    
    Public Shared ReadOnly Property Abrir() As String
        Get
            Return ResourceManager.GetString("Abrir", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AbrirProyecto() As String
        Get
            Return ResourceManager.GetString("AbrirProyecto", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AbrirProyectoPuntos() As String
        Get
            Return ResourceManager.GetString("AbrirProyectoPuntos", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AbrirUbicacion() As String
        Get
            Return ResourceManager.GetString("AbrirUbicacion", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Acciones() As String
        Get
            Return ResourceManager.GetString("Acciones", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Aceptar() As String
        Get
            Return ResourceManager.GetString("Aceptar", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AcercaDeSydadex() As String
        Get
            Return ResourceManager.GetString("AcercaDeSydadex", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Actualizar() As String
        Get
            Return ResourceManager.GetString("Actualizar", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ActualizarTabla() As String
        Get
            Return ResourceManager.GetString("ActualizarTabla", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Anadir() As String
        Get
            Return ResourceManager.GetString("Anadir", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Archivo() As String
        Get
            Return ResourceManager.GetString("Archivo", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Ayuda() As String
        Get
            Return ResourceManager.GetString("Ayuda", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Bajar() As String
        Get
            Return ResourceManager.GetString("Bajar", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property BaseDeDatos() As String
        Get
            Return ResourceManager.GetString("BaseDeDatos", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property CampoAsunto() As String
        Get
            Return ResourceManager.GetString("CampoAsunto", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property CampoCadenaConexion() As String
        Get
            Return ResourceManager.GetString("CampoCadenaConexion", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property CampoColorFondo() As String
        Get
            Return ResourceManager.GetString("CampoColorFondo", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property CampoContrasena() As String
        Get
            Return ResourceManager.GetString("CampoContrasena", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property CampoCuerpoMensaje() As String
        Get
            Return ResourceManager.GetString("CampoCuerpoMensaje", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property CampoDestinatarios() As String
        Get
            Return ResourceManager.GetString("CampoDestinatarios", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property CampoEsCuerpoMarkdown() As String
        Get
            Return ResourceManager.GetString("CampoEsCuerpoMarkdown", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property CampoEsEntornoLocal() As String
        Get
            Return ResourceManager.GetString("CampoEsEntornoLocal", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property CampoFicherosImplicados() As String
        Get
            Return ResourceManager.GetString("CampoFicherosImplicados", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property CampoFiltroTablas() As String
        Get
            Return ResourceManager.GetString("CampoFiltroTablas", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property CampoHabilitarSsl() As String
        Get
            Return ResourceManager.GetString("CampoHabilitarSsl", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property CampoIdiomaAplicacion() As String
        Get
            Return ResourceManager.GetString("CampoIdiomaAplicacion", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property CampoLimitarNumeroResultados() As String
        Get
            Return ResourceManager.GetString("CampoLimitarNumeroResultados", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property CampoMostrarEntornoEnRibbon() As String
        Get
            Return ResourceManager.GetString("CampoMostrarEntornoEnRibbon", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property CampoMostrarPestanaControlVersiones() As String
        Get
            Return ResourceManager.GetString("CampoMostrarPestanaControlVersiones", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property CampoNombre() As String
        Get
            Return ResourceManager.GetString("CampoNombre", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property CampoNombrePaquete() As String
        Get
            Return ResourceManager.GetString("CampoNombrePaquete", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property CampoNombreUsuario() As String
        Get
            Return ResourceManager.GetString("CampoNombreUsuario", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property CampoNombreVariable() As String
        Get
            Return ResourceManager.GetString("CampoNombreVariable", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property CampoPermitirGuardarFicherosConErrores() As String
        Get
            Return ResourceManager.GetString("CampoPermitirGuardarFicherosConErrores", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property CampoPuerto() As String
        Get
            Return ResourceManager.GetString("CampoPuerto", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property CampoRemitenteEmail() As String
        Get
            Return ResourceManager.GetString("CampoRemitenteEmail", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property CampoRemitenteNombre() As String
        Get
            Return ResourceManager.GetString("CampoRemitenteNombre", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property CampoServidorSmtp() As String
        Get
            Return ResourceManager.GetString("CampoServidorSmtp", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property CampoValorVariable() As String
        Get
            Return ResourceManager.GetString("CampoValorVariable", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property CampoVariablesEntorno() As String
        Get
            Return ResourceManager.GetString("CampoVariablesEntorno", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property CampoVariablesProyecto() As String
        Get
            Return ResourceManager.GetString("CampoVariablesProyecto", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Cancelar() As String
        Get
            Return ResourceManager.GetString("Cancelar", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Cerrar() As String
        Get
            Return ResourceManager.GetString("Cerrar", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property CerrarProyecto() As String
        Get
            Return ResourceManager.GetString("CerrarProyecto", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Clave() As String
        Get
            Return ResourceManager.GetString("Clave", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ConfigurarCuentaSmtp() As String
        Get
            Return ResourceManager.GetString("ConfigurarCuentaSmtp", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Copiar() As String
        Get
            Return ResourceManager.GetString("Copiar", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property CopiarAlPortapapeles() As String
        Get
            Return ResourceManager.GetString("CopiarAlPortapapeles", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property CopiarResultado() As String
        Get
            Return ResourceManager.GetString("CopiarResultado", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property CopiarSql() As String
        Get
            Return ResourceManager.GetString("CopiarSql", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Editar() As String
        Get
            Return ResourceManager.GetString("Editar", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Ejecutar() As String
        Get
            Return ResourceManager.GetString("Ejecutar", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property EjecutarPaquete() As String
        Get
            Return ResourceManager.GetString("EjecutarPaquete", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Eliminar() As String
        Get
            Return ResourceManager.GetString("Eliminar", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Entornos() As String
        Get
            Return ResourceManager.GetString("Entornos", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Enviar() As String
        Get
            Return ResourceManager.GetString("Enviar", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ErrorCarpetaNoExiste() As String
        Get
            Return ResourceManager.GetString("ErrorCarpetaNoExiste", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ErrorFicheroYaNoExiste() As String
        Get
            Return ResourceManager.GetString("ErrorFicheroYaNoExiste", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ErrorRenombrarFicheroAbierto() As String
        Get
            Return ResourceManager.GetString("ErrorRenombrarFicheroAbierto", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ErrorRenombrarYaExisteFichero() As String
        Get
            Return ResourceManager.GetString("ErrorRenombrarYaExisteFichero", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ErrorTipoFicheroNoEditable() As String
        Get
            Return ResourceManager.GetString("ErrorTipoFicheroNoEditable", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Excluir() As String
        Get
            Return ResourceManager.GetString("Excluir", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ExploradorDeProyectos() As String
        Get
            Return ResourceManager.GetString("ExploradorDeProyectos", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ExportarCodigo() As String
        Get
            Return ResourceManager.GetString("ExportarCodigo", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FicheroNoEncontrado() As String
        Get
            Return ResourceManager.GetString("FicheroNoEncontrado", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FicheroNoExiste() As String
        Get
            Return ResourceManager.GetString("FicheroNoExiste", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Guardar() As String
        Get
            Return ResourceManager.GetString("Guardar", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property GuardarComo() As String
        Get
            Return ResourceManager.GetString("GuardarComo", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property GuardarTodo() As String
        Get
            Return ResourceManager.GetString("GuardarTodo", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Informacion() As String
        Get
            Return ResourceManager.GetString("Informacion", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Iniciar() As String
        Get
            Return ResourceManager.GetString("Iniciar", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Inicio() As String
        Get
            Return ResourceManager.GetString("Inicio", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property IntroduccionDeSydadexSQL() As String
        Get
            Return ResourceManager.GetString("IntroduccionDeSydadexSQL", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Mensajes() As String
        Get
            Return ResourceManager.GetString("Mensajes", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property MostrarResultado() As String
        Get
            Return ResourceManager.GetString("MostrarResultado", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property NodoBaseDatosMenuCopiarNombreTodasTablas() As String
        Get
            Return ResourceManager.GetString("NodoBaseDatosMenuCopiarNombreTodasTablas", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property NombreAplicacion() As String
        Get
            Return ResourceManager.GetString("NombreAplicacion", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property NotaSobreIdioma() As String
        Get
            Return ResourceManager.GetString("NotaSobreIdioma", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Nuevo() As String
        Get
            Return ResourceManager.GetString("Nuevo", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property NuevoEntorno() As String
        Get
            Return ResourceManager.GetString("NuevoEntorno", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property NuevoProyecto() As String
        Get
            Return ResourceManager.GetString("NuevoProyecto", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property NuevoProyectoPuntos() As String
        Get
            Return ResourceManager.GetString("NuevoProyectoPuntos", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property PreguntaCerrarYPerderCambios() As String
        Get
            Return ResourceManager.GetString("PreguntaCerrarYPerderCambios", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ProbarServidor() As String
        Get
            Return ResourceManager.GetString("ProbarServidor", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ProjectoEjecutarPaqueteMensajeErrorDuranteEjecucion() As String
        Get
            Return ResourceManager.GetString("ProjectoEjecutarPaqueteMensajeErrorDuranteEjecucion", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Propiedades() As String
        Get
            Return ResourceManager.GetString("Propiedades", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property PropiedadesDeProyecto() As String
        Get
            Return ResourceManager.GetString("PropiedadesDeProyecto", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property PropiedadesUsuario() As String
        Get
            Return ResourceManager.GetString("PropiedadesUsuario", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Proyecto() As String
        Get
            Return ResourceManager.GetString("Proyecto", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ProyectosRecientes() As String
        Get
            Return ResourceManager.GetString("ProyectosRecientes", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Recientes() As String
        Get
            Return ResourceManager.GetString("Recientes", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property RecientesProyectoEliminadoDeLaLista() As String
        Get
            Return ResourceManager.GetString("RecientesProyectoEliminadoDeLaLista", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Renombrar() As String
        Get
            Return ResourceManager.GetString("Renombrar", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Resultado() As String
        Get
            Return ResourceManager.GetString("Resultado", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ResultadoConsultaEjecutada() As String
        Get
            Return ResourceManager.GetString("ResultadoConsultaEjecutada", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ResultadoFilasAfectadas() As String
        Get
            Return ResourceManager.GetString("ResultadoFilasAfectadas", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ResultadoInstruccionEjecutada() As String
        Get
            Return ResourceManager.GetString("ResultadoInstruccionEjecutada", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Salir() As String
        Get
            Return ResourceManager.GetString("Salir", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Subir() As String
        Get
            Return ResourceManager.GetString("Subir", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Valor() As String
        Get
            Return ResourceManager.GetString("Valor", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property VerSQL() As String
        Get
            Return ResourceManager.GetString("VerSQL", resourceCulture)
        End Get
    End Property
End Class
