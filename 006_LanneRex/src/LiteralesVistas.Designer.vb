<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "15.0.0.0"),  _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
Public Class LiteralesVistas
    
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
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("LanneRex.LiteralesVistas", GetType(LiteralesVistas).Assembly)
                resourceMan = temp
            End If
            Return resourceMan
        End Get
    End Property
    
    '''<summary>
    '''  Reemplaza la propiedad CurrentUICulture del subproceso actual para todas las
    '''  búsquedas de recursos mediante esta clase de recurso fuertemente tipado.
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
    
    Public Shared ReadOnly Property FileEditorAbrirUbicacionArchivo() As String
        Get
            Return ResourceManager.GetString("FileEditorAbrirUbicacionArchivo", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FileEditorCerrarTodosMenosActual() As String
        Get
            Return ResourceManager.GetString("FileEditorCerrarTodosMenosActual", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FileEditorCopiarNombreArchivo() As String
        Get
            Return ResourceManager.GetString("FileEditorCopiarNombreArchivo", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FileEditorCopiarRutaArchivo() As String
        Get
            Return ResourceManager.GetString("FileEditorCopiarRutaArchivo", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FileEditorCopiarRutaCarpeta() As String
        Get
            Return ResourceManager.GetString("FileEditorCopiarRutaCarpeta", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FileEditorEliminar() As String
        Get
            Return ResourceManager.GetString("FileEditorEliminar", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FileEditorFicheroConErroresSintaxis() As String
        Get
            Return ResourceManager.GetString("FileEditorFicheroConErroresSintaxis", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FileEditorImposibleGuardarFicheroConErrores() As String
        Get
            Return ResourceManager.GetString("FileEditorImposibleGuardarFicheroConErrores", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FileEditorInformacionConfiguracionGuardarFicherosConErrores() As String
        Get
            Return ResourceManager.GetString("FileEditorInformacionConfiguracionGuardarFicherosConErrores", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FileEditorInformacionGuardarAntesDeSoloLectura() As String
        Get
            Return ResourceManager.GetString("FileEditorInformacionGuardarAntesDeSoloLectura", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FileEditorMensajeEstadoConsultaEjecucion() As String
        Get
            Return ResourceManager.GetString("FileEditorMensajeEstadoConsultaEjecucion", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FileEditorMensajeEstadoConsultaError() As String
        Get
            Return ResourceManager.GetString("FileEditorMensajeEstadoConsultaError", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FileEditorMensajeEstadoConsultaFinalizada() As String
        Get
            Return ResourceManager.GetString("FileEditorMensajeEstadoConsultaFinalizada", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FileEditorMensajeEstadoConsultaFinalizadaParcial() As String
        Get
            Return ResourceManager.GetString("FileEditorMensajeEstadoConsultaFinalizadaParcial", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FileEditorMensajeMostrandoUltimoResultado() As String
        Get
            Return ResourceManager.GetString("FileEditorMensajeMostrandoUltimoResultado", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FileEditorPreguntaGuardarFicheroConErrores() As String
        Get
            Return ResourceManager.GetString("FileEditorPreguntaGuardarFicheroConErrores", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FileEditorPreguntaRecargarFicheroPerderCambios() As String
        Get
            Return ResourceManager.GetString("FileEditorPreguntaRecargarFicheroPerderCambios", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FileEditorPreguntaRecargarPorFicheroModificadoFuera() As String
        Get
            Return ResourceManager.GetString("FileEditorPreguntaRecargarPorFicheroModificadoFuera", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FileEditorQuitarSoloLectura() As String
        Get
            Return ResourceManager.GetString("FileEditorQuitarSoloLectura", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FileEditorRecargar() As String
        Get
            Return ResourceManager.GetString("FileEditorRecargar", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FileEditorRenombrar() As String
        Get
            Return ResourceManager.GetString("FileEditorRenombrar", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FileEditorSoloLectura() As String
        Get
            Return ResourceManager.GetString("FileEditorSoloLectura", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property MainWindowCrearProyectoEnRutaFallidoYaExiste() As String
        Get
            Return ResourceManager.GetString("MainWindowCrearProyectoEnRutaFallidoYaExiste", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property MainWindowPreguntaAbrirInexistenteCrearloAhora() As String
        Get
            Return ResourceManager.GetString("MainWindowPreguntaAbrirInexistenteCrearloAhora", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property NodoBaseDatosMenuCopiarNombreTodasTablas() As String
        Get
            Return ResourceManager.GetString("NodoBaseDatosMenuCopiarNombreTodasTablas", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property NodoCarpetaArchivoTexto() As String
        Get
            Return ResourceManager.GetString("NodoCarpetaArchivoTexto", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property NodoCarpetaBaseDatosTexto() As String
        Get
            Return ResourceManager.GetString("NodoCarpetaBaseDatosTexto", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property NodoCarpetaCamposMenuCopiarNombreTodosCampos() As String
        Get
            Return ResourceManager.GetString("NodoCarpetaCamposMenuCopiarNombreTodosCampos", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property NodoCarpetaCamposTexto() As String
        Get
            Return ResourceManager.GetString("NodoCarpetaCamposTexto", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property NodoCarpetaDDLTexto() As String
        Get
            Return ResourceManager.GetString("NodoCarpetaDDLTexto", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property NodoCarpetaDefinicionTablaTexto() As String
        Get
            Return ResourceManager.GetString("NodoCarpetaDefinicionTablaTexto", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property NodoCarpetaDMLTextoCargaYModificacion() As String
        Get
            Return ResourceManager.GetString("NodoCarpetaDMLTextoCargaYModificacion", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property NodoCarpetaDMLTextoDML() As String
        Get
            Return ResourceManager.GetString("NodoCarpetaDMLTextoDML", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property NodoCarpetaDMLTextoLlamadas() As String
        Get
            Return ResourceManager.GetString("NodoCarpetaDMLTextoLlamadas", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property NodoCarpetaFlujosTexto() As String
        Get
            Return ResourceManager.GetString("NodoCarpetaFlujosTexto", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property NodoCarpetaQueriesTexto() As String
        Get
            Return ResourceManager.GetString("NodoCarpetaQueriesTexto", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property NodoCarpetaRecursosTexto() As String
        Get
            Return ResourceManager.GetString("NodoCarpetaRecursosTexto", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property NodoCodigoFuenteTexto() As String
        Get
            Return ResourceManager.GetString("NodoCodigoFuenteTexto", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property NodoDbEsquemaMenuCopiarNombreTablas() As String
        Get
            Return ResourceManager.GetString("NodoDbEsquemaMenuCopiarNombreTablas", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property NodoDbTablaMenuVerValores() As String
        Get
            Return ResourceManager.GetString("NodoDbTablaMenuVerValores", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property NodoEntornoMenuSeleccionar() As String
        Get
            Return ResourceManager.GetString("NodoEntornoMenuSeleccionar", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property NodoErrorMenuMostrar() As String
        Get
            Return ResourceManager.GetString("NodoErrorMenuMostrar", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property NodoErrorTexto() As String
        Get
            Return ResourceManager.GetString("NodoErrorTexto", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property NodoEsquemasTexto() As String
        Get
            Return ResourceManager.GetString("NodoEsquemasTexto", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property NodoEstrategiasCargaTexto() As String
        Get
            Return ResourceManager.GetString("NodoEstrategiasCargaTexto", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property NodoEstrategiasLogTexto() As String
        Get
            Return ResourceManager.GetString("NodoEstrategiasLogTexto", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property NodoEstrategiasTexto() As String
        Get
            Return ResourceManager.GetString("NodoEstrategiasTexto", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property NodoFicherosEstrategiaMenuAgregarFichero() As String
        Get
            Return ResourceManager.GetString("NodoFicherosEstrategiaMenuAgregarFichero", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property NodoFicherosEstrategiaTexto() As String
        Get
            Return ResourceManager.GetString("NodoFicherosEstrategiaTexto", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property NodoFuncionesTexto() As String
        Get
            Return ResourceManager.GetString("NodoFuncionesTexto", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property NodoPaquetesMenuEliminarPaquete() As String
        Get
            Return ResourceManager.GetString("NodoPaquetesMenuEliminarPaquete", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property NodoPaquetesMenuExcluirFichero() As String
        Get
            Return ResourceManager.GetString("NodoPaquetesMenuExcluirFichero", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property NodoPaquetesMenuNuevoPaquete() As String
        Get
            Return ResourceManager.GetString("NodoPaquetesMenuNuevoPaquete", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property NodoPaquetesTexto() As String
        Get
            Return ResourceManager.GetString("NodoPaquetesTexto", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property NodoProcedimientosTexto() As String
        Get
            Return ResourceManager.GetString("NodoProcedimientosTexto", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property NodoReferenciasEnArchivosTexto() As String
        Get
            Return ResourceManager.GetString("NodoReferenciasEnArchivosTexto", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property NodoTablasTexto() As String
        Get
            Return ResourceManager.GetString("NodoTablasTexto", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property NodoVistasTexto() As String
        Get
            Return ResourceManager.GetString("NodoVistasTexto", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property PanelEmailMensajeEnvioCorrecto() As String
        Get
            Return ResourceManager.GetString("PanelEmailMensajeEnvioCorrecto", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property PanelEmailMensajeEnvioFallido() As String
        Get
            Return ResourceManager.GetString("PanelEmailMensajeEnvioFallido", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property PanelEmailMensajeEstadoEnviando() As String
        Get
            Return ResourceManager.GetString("PanelEmailMensajeEstadoEnviando", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property PanelEmailTitulo() As String
        Get
            Return ResourceManager.GetString("PanelEmailTitulo", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property PanelEntornoErrorAlGenerarCadenaConexion() As String
        Get
            Return ResourceManager.GetString("PanelEntornoErrorAlGenerarCadenaConexion", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property PanelEntornoErrorNombreInvalido() As String
        Get
            Return ResourceManager.GetString("PanelEntornoErrorNombreInvalido", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property PanelEntornoTitulo() As String
        Get
            Return ResourceManager.GetString("PanelEntornoTitulo", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property PanelPaqueteBajarPosicion() As String
        Get
            Return ResourceManager.GetString("PanelPaqueteBajarPosicion", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property PanelPaqueteErrorGuardarNombreInvalido() As String
        Get
            Return ResourceManager.GetString("PanelPaqueteErrorGuardarNombreInvalido", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property PanelPaqueteErrorNombreRepetido() As String
        Get
            Return ResourceManager.GetString("PanelPaqueteErrorNombreRepetido", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property PanelPaqueteExcluirFichero() As String
        Get
            Return ResourceManager.GetString("PanelPaqueteExcluirFichero", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property PanelPaqueteExportarCodigoDefaultNombreFichero() As String
        Get
            Return ResourceManager.GetString("PanelPaqueteExportarCodigoDefaultNombreFichero", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property PanelPaqueteInformacionParaEjecutarNecesarioGuardar() As String
        Get
            Return ResourceManager.GetString("PanelPaqueteInformacionParaEjecutarNecesarioGuardar", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property PanelPaqueteInformacionParaExportarNecesarioGuardar() As String
        Get
            Return ResourceManager.GetString("PanelPaqueteInformacionParaExportarNecesarioGuardar", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property PanelPaqueteInformacionParaMostrarInfoNecesarioGuardar() As String
        Get
            Return ResourceManager.GetString("PanelPaqueteInformacionParaMostrarInfoNecesarioGuardar", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property PanelPaqueteMostrarPaqueteErrorFicheroNoEncontrado() As String
        Get
            Return ResourceManager.GetString("PanelPaqueteMostrarPaqueteErrorFicheroNoEncontrado", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property PanelPaqueteSubirPosicion() As String
        Get
            Return ResourceManager.GetString("PanelPaqueteSubirPosicion", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property PanelPaqueteTitulo() As String
        Get
            Return ResourceManager.GetString("PanelPaqueteTitulo", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property PanelPropiedadesUsuarioTitulo() As String
        Get
            Return ResourceManager.GetString("PanelPropiedadesUsuarioTitulo", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property PanelProyectoTitulo() As String
        Get
            Return ResourceManager.GetString("PanelProyectoTitulo", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property PanelSmtpAccountErrorGuardarNecesarioHost() As String
        Get
            Return ResourceManager.GetString("PanelSmtpAccountErrorGuardarNecesarioHost", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property PanelSmtpAccountErrorGuardarNecesarioPuerto() As String
        Get
            Return ResourceManager.GetString("PanelSmtpAccountErrorGuardarNecesarioPuerto", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property PanelSmtpAccountMensajeEstadoProbandoServidor() As String
        Get
            Return ResourceManager.GetString("PanelSmtpAccountMensajeEstadoProbandoServidor", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property PanelSmtpAccountMensajePruebaCredencialesFallida() As String
        Get
            Return ResourceManager.GetString("PanelSmtpAccountMensajePruebaCredencialesFallida", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property PanelSmtpAccountMensajePruebaCuentaCorrecta() As String
        Get
            Return ResourceManager.GetString("PanelSmtpAccountMensajePruebaCuentaCorrecta", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property PanelSmtpAccountMensajePruebaServidorFallida() As String
        Get
            Return ResourceManager.GetString("PanelSmtpAccountMensajePruebaServidorFallida", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property PanelSmtpAccountTitulo() As String
        Get
            Return ResourceManager.GetString("PanelSmtpAccountTitulo", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property PanelVariableErrorGuardarNombreDuplicado() As String
        Get
            Return ResourceManager.GetString("PanelVariableErrorGuardarNombreDuplicado", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property PanelVariableErrorGuardarNombreInvalido() As String
        Get
            Return ResourceManager.GetString("PanelVariableErrorGuardarNombreInvalido", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property PanelVariableTitulo() As String
        Get
            Return ResourceManager.GetString("PanelVariableTitulo", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property PreguntaGuardarCambios() As String
        Get
            Return ResourceManager.GetString("PreguntaGuardarCambios", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ResultadoEjecucionDuracionSegundos() As String
        Get
            Return ResourceManager.GetString("ResultadoEjecucionDuracionSegundos", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ResultadoEjecucionNColumnas() As String
        Get
            Return ResourceManager.GetString("ResultadoEjecucionNColumnas", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ResultadoEjecucionNFilas() As String
        Get
            Return ResourceManager.GetString("ResultadoEjecucionNFilas", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ResultadoEjecucionUnaColumna() As String
        Get
            Return ResourceManager.GetString("ResultadoEjecucionUnaColumna", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ResultadoEjecucionUnaFila() As String
        Get
            Return ResourceManager.GetString("ResultadoEjecucionUnaFila", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property RibbonButtonEntornoDefaultLabel() As String
        Get
            Return ResourceManager.GetString("RibbonButtonEntornoDefaultLabel", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property RibbonButtonEntornoMenuDuplicarEntorno() As String
        Get
            Return ResourceManager.GetString("RibbonButtonEntornoMenuDuplicarEntorno", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property SplashScreenLabelDerechos() As String
        Get
            Return ResourceManager.GetString("SplashScreenLabelDerechos", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property SplashScreenLabelVersion() As String
        Get
            Return ResourceManager.GetString("SplashScreenLabelVersion", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property SplashScreenLabelVersionDesarrollo() As String
        Get
            Return ResourceManager.GetString("SplashScreenLabelVersionDesarrollo", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property SplashScreenLabelVersionEvaluacion() As String
        Get
            Return ResourceManager.GetString("SplashScreenLabelVersionEvaluacion", resourceCulture)
        End Get
    End Property
End Class
