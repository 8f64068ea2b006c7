' Declares the enumerations and two small interfaces shared by four namespaces: catalogue states
' and data types, query operators and formatting, the repository's base object types, and
' application panel settings. Many members carry AttEnumDescripcion with a display caption. Every
' sequentially numbered TiposBase member carries GrupoRestriccion with a group caption, and some
' of those also name a TipoSuperGrupo. Members take Visual Basic's default numbering from 0 upward
' unless set. The first member of each enumeration is therefore the value of any unassigned
' variable of that type, and inserting or reordering members shifts the numbers of every member
' after it.
Imports Sydadex.BI.Consultas

#Region "Catalogo"

Namespace Catalogos
	Public Enum EstadosComprobacionRelacion
		NoProbado
		ConError
		Warning
		OK
	End Enum

	''' <summary>
	''' Ninguna is pinned to 0, so the aggregations number Sum 1, Max 2, Min 3 and Avg 4. The
	''' brackets make Sum read as a plain identifier.
	''' </summary>
	Public Enum TiposAgregacion
		Ninguna = 0
		[Sum]
		Max
		Min
		Avg
	End Enum
	Public Enum TiposDatoBNG
		''' <summary>
		''' The attribute gives the accented caption; Fecha and Booleano carry none.
		''' </summary>
		<Framework.Reflection.AttEnumDescripcion("Carácter")> Caracter
		<Framework.Reflection.AttEnumDescripcion("Número")> Numero
		Fecha
		Booleano
	End Enum
	Public Enum TiposEstadoCampo
		Correcto
		TipoNoRegistrado
		NoExiste
		TipoDesincronizado
	End Enum
	''' <summary>
	''' NoVerificada is 3, not 0, so an unassigned TiposEstadoTabla reads as Correcta rather than
	''' NoVerificada.
	''' </summary>
	Public Enum TiposEstadoTabla
		Correcta
		NoExiste
		CamposDesincronizados
		NoVerificada
		Errores
	End Enum
	Public Enum TiposDimensionTiempo
		<Framework.Reflection.AttEnumDescripcion("No aplicable")> NoAplicable
		Fecha
		Semana
		Mes
		Trimestre
		Semestre
		<Framework.Reflection.AttEnumDescripcion("Año")> Anyo
	End Enum
	Public Enum TiposPresentacionTabla
		Completa
		Reducida
		Titulo
	End Enum
	''' <summary>
	''' Ninguno is last (4), so an unassigned TiposObjetos reads as ObjetoCarpeta, not Ninguno.
	''' </summary>
	Public Enum TiposObjetos
		ObjetoCarpeta
		ObjetoDimension
		ObjetoIndicador
		ObjetoFiltro
		Ninguno
	End Enum

	Public Enum TiposUbicacionCubo
		NoGuardar
		EnIsoStore
		EnSolucion
	End Enum
End Namespace

#End Region
#Region "Consultas"

Namespace Consultas
	Public Enum TiposEscala
		<Framework.Reflection.AttEnumDescripcion("Porcentual")> Porcentual
		<Framework.Reflection.AttEnumDescripcion("Escala fija")> ValorFijo
		<Framework.Reflection.AttEnumDescripcion("Escala fija (%)")> ValorFijoPct
		<Framework.Reflection.AttEnumDescripcion("Ránking")> Ranking
	End Enum
	''' <summary>
	''' Members number Igual 0 through Expresion 13, with TotalColumna at 14. New operators appended
	''' after TotalColumna take 15 onward without shifting the existing values.
	''' </summary>
	Public Enum TiposOperador
		<Framework.Reflection.AttEnumDescripcion("Igual")> Igual
		<Framework.Reflection.AttEnumDescripcion("Distinto")> Distinto
		<Framework.Reflection.AttEnumDescripcion("En la lista")> En
		<Framework.Reflection.AttEnumDescripcion("Fuera de la lista")> NoEn
		<Framework.Reflection.AttEnumDescripcion("Menor que")> MenorQue
		<Framework.Reflection.AttEnumDescripcion("Mayor que")> MayorQue
		<Framework.Reflection.AttEnumDescripcion("Menor o igual que")> MenorOIgualQue
		<Framework.Reflection.AttEnumDescripcion("Mayor o igual que")> MayorOIgualQue
		<Framework.Reflection.AttEnumDescripcion("Entre")> Entre
		<Framework.Reflection.AttEnumDescripcion("Es nulo")> Nulo
		<Framework.Reflection.AttEnumDescripcion("No es nulo")> NoNulo
		<Framework.Reflection.AttEnumDescripcion("Como")> Como
		<Framework.Reflection.AttEnumDescripcion("No como")> NoComo
		<Framework.Reflection.AttEnumDescripcion("Expresión")> Expresion
		''' <summary>A filter on a column's total (bound to its ObjetoConsulta).</summary>
		TotalColumna
	End Enum

	Public Enum SubTiposTopBottom
		<Framework.Reflection.AttEnumDescripcion("celdas")> Celda = 0
		<Framework.Reflection.AttEnumDescripcion("% de las celdas")> PorcentajeCelda
		<Framework.Reflection.AttEnumDescripcion("% del indicador")> PorcentajeIndicador
	End Enum
	Public Enum TiposFormatoCondicional
		<Framework.Reflection.AttEnumDescripcion("Rango de 3 colores")> Rango3Colores
		<Framework.Reflection.AttEnumDescripcion("Rango de 2 colores")> Rango2Colores
		<Framework.Reflection.AttEnumDescripcion("Valores extremos (Top/Bottom)")> TopBottom
		<Framework.Reflection.AttEnumDescripcion("Intervalo")> Intervalo
		<Framework.Reflection.AttEnumDescripcion("Fórmula")> Formula
	End Enum
	''' <summary>
	''' Shares captions with TiposOperador but not numbers. Here Entre is 0 and Igual is 3, while in
	''' TiposOperador Igual is 0 and Entre is 8, so converting between the two by integer cast picks
	''' the wrong operator.
	''' </summary>
	Public Enum TiposIntervalo
		<Framework.Reflection.AttEnumDescripcion("Entre")> Entre
		<Framework.Reflection.AttEnumDescripcion("Mayor que")> MayorQue
		<Framework.Reflection.AttEnumDescripcion("Menor que")> MenorQue
		<Framework.Reflection.AttEnumDescripcion("Igual a")> Igual
		<Framework.Reflection.AttEnumDescripcion("Distinto de")> Distinto
		<Framework.Reflection.AttEnumDescripcion("Mayor o igual que")> MayorIgualQue
		<Framework.Reflection.AttEnumDescripcion("Menor o igual que")> MenorIgualQue
	End Enum
	Public Enum EstilosFormatoCelda
		ColorFondo
		Alineacion
		Fuente
		Formato
		TextoValorNulo
		ColorFondoSeleccion
		ColorLetraSeleccion
		ColorLetra
	End Enum
	Public Enum TiposUnionFiltros
		''' <summary>
		''' AND and OR are reserved words in Visual Basic, hence the brackets; AND is 0 and so the
		''' default.
		''' </summary>
		[AND]
		[OR]
	End Enum
	Public Enum TiposTopBottom
		Top
		Bottom
	End Enum
	''' <summary>
	''' Ninguno is last (2), so an unassigned TiposOrdenacion reads as Ascendente.
	''' </summary>
	Public Enum TiposOrdenacion
		Ascendente
		Descendente
		Ninguno
	End Enum
	''' <summary>
	''' Values equal those of System.Drawing.ContentAlignment. Each hex digit position is a row
	''' (units top, sixteens middle, 256s bottom), and the bits 1, 2 and 4 within it pick left,
	''' center and right. For example, MiddleCenter is &amp;H20: digit 2 in the middle position.
	''' NotSet, 0, has no counterpart there.
	''' </summary>
	Public Enum BingoContentAligment
		NotSet = 0
		TopLeft = &H1
		TopCenter = &H2
		TopRight = &H4
		MiddleLeft = &H10
		MiddleCenter = &H20
		MiddleRight = &H40
		BottomLeft = &H100
		BottomCenter = &H200
		BottomRight = &H400
	End Enum

	''' <summary>
	''' NotSet is 0, so unassigned values are unset. True is 1 and False is 2, so a Boolean cannot
	''' be cast across directly, because CInt(True) is -1 and CInt(False) is 0. The names are
	''' bracketed because they are reserved words.
	''' </summary>
	Public Enum BingoTriState
		NotSet = 0
		[True] = 1
		[False] = 2
	End Enum

	''' <summary>
	''' Both members return a FiltroConsulta. NuevaUnion takes a nullable TiposUnionFiltros, so
	''' Nothing is a legal argument alongside AND and OR.
	''' </summary>
	Public Interface IFiltro
		Function NuevaUnion(ByVal t As TiposUnionFiltros?) As FiltroConsulta
		Function NuevoFiltro() As FiltroConsulta
	End Interface
End Namespace

#End Region
#Region "Core"

Namespace Core
    ''' <summary>
    ''' Each value is the first argument of the GrupoRestriccion attributes that carry one in
    ''' TiposBase below.
    ''' </summary>
    Public Enum TipoSuperGrupo
        Repositorio
        Aplicaciones
        Consultas
        Catalogos
        Recursos
        Seguridad
        Datos
        Testing
        Auditoria
    End Enum
    Public Enum TiposBase
        ''' <summary>
        ''' Sequential members run from Repo 0 to Complemento 72, for example Tablas 19, Objeto 23
        ''' and FiltroConsulta 48. Plural and singular forms share one group caption. A
        ''' TipoSuperGrupo appears only on some members: Permisos and Usuarios both name Seguridad,
        ''' and Recursos and Planificaciones both name Recursos.
        ''' </summary>
        <GrupoRestriccion(TipoSuperGrupo.Repositorio, "Repositorio")> Repo
        <GrupoRestriccion(TipoSuperGrupo.Seguridad, "Permisos")> Permisos
        <GrupoRestriccion("Permisos")> Permiso
        <GrupoRestriccion(TipoSuperGrupo.Recursos, "Recursos")> Recursos
        <GrupoRestriccion("Tecnologías")> Tecnologias
        <GrupoRestriccion("Tecnologías")> Tecnologia
        <GrupoRestriccion("Tipos datos")> TiposDato
        <GrupoRestriccion("Tipos datos")> TipoDato
        <GrupoRestriccion("Servidores")> Servidores
        <GrupoRestriccion("Servidores")> Servidor
        <GrupoRestriccion("Database física")> DatabaseReal
        <GrupoRestriccion("Tabla física")> TablaReal
        <GrupoRestriccion("Campo físico")> CampoReal
        <GrupoRestriccion(TipoSuperGrupo.Catalogos, "Catálogos")> Catalogos
        <GrupoRestriccion("Catálogos")> Catalogo
        <GrupoRestriccion("Database")> Databases
        <GrupoRestriccion("Hojas catálogo")> Hojas
        <GrupoRestriccion("Hojas catálogo")> Hoja
        <GrupoRestriccion("Tablas")> TablaEnHoja
        <GrupoRestriccion("Tablas")> Tablas
        <GrupoRestriccion("Tablas")> Tabla
        <GrupoRestriccion("Relaciones")> Relaciones
        <GrupoRestriccion("Objetos")> Objetos
        <GrupoRestriccion("Objetos")> Objeto
        <GrupoRestriccion("Campos")> Campos
        <GrupoRestriccion("Campos")> Campo
        <GrupoRestriccion("Parámetros catálogo")> ParametrosCatalogo
        <GrupoRestriccion("Parámetros catálogo")> ParametroCatalogo
        <GrupoRestriccion("Relación")> Relacion
        <GrupoRestriccion("Campos en relación")> CamposEnRelacion
        <GrupoRestriccion("Campos en relación")> CampoEnRelacion
        <GrupoRestriccion(TipoSuperGrupo.Aplicaciones, "Aplicaciones")> Aplicaciones
        <GrupoRestriccion("Aplicaciones")> Aplicacion
        <GrupoRestriccion("Informes")> Informes
        <GrupoRestriccion("Informes")> Informe
        <GrupoRestriccion("Plantillas")> Plantillas
        <GrupoRestriccion("Plantillas")> Plantilla
        <GrupoRestriccion("Dependencias")> Dependencias
        <GrupoRestriccion("Dependencias")> Dependencia
        <GrupoRestriccion("Excepción en dependencia")> ExcepcionDependencia
        <GrupoRestriccion("Paneles")> Paneles
        <GrupoRestriccion("Paneles")> Panel
        <GrupoRestriccion("Acciones negocio")> AccionesPanel
        <GrupoRestriccion("Acciones negocio")> AccionPanel
        <GrupoRestriccion("Parámetros acciones negocio")> ParametroAccionPanel
        <GrupoRestriccion(TipoSuperGrupo.Consultas, "Consultas")> Consultas
        <GrupoRestriccion("Consultas")> Consulta
        <GrupoRestriccion("Filtros en consulta")> FiltrosConsultas
        <GrupoRestriccion("Filtros en consulta")> FiltroConsulta
        <GrupoRestriccion("Ordenaciones")> OrdenacionesConsulta
        <GrupoRestriccion("Ordenaciones")> OrdenacionConsulta
        <GrupoRestriccion("Objetos de consulta")> ObjetosConsulta
        <GrupoRestriccion("Objetos de consulta")> ObjetoConsulta
        <GrupoRestriccion("Series")> Series
        <GrupoRestriccion("Series")> Serie
        <GrupoRestriccion("Formatos condicionales")> FormatosCondicionales
        <GrupoRestriccion("Formatos condicionales")> FormatoCondicional
        <GrupoRestriccion("Jerarquías")> JerarquiasConsulta
        <GrupoRestriccion("Jerarquías")> JerarquiaConsulta
        <GrupoRestriccion("Propiedades")> Propiedades
        <GrupoRestriccion("Propiedades")> Propiedad
        <GrupoRestriccion(TipoSuperGrupo.Seguridad, "Usuarios")> Usuarios
        <GrupoRestriccion("Usuario")> Usuario
        <GrupoRestriccion("Acciones")> Acciones
        <GrupoRestriccion("Acciones")> Accion
        <GrupoRestriccion("Parametro")> Parametro
        <GrupoRestriccion("Seguridad")> Seguridad
        <GrupoRestriccion(TipoSuperGrupo.Recursos, "Planificaciones")> Planificaciones
        <GrupoRestriccion("Planificaciones")> Planificacion
        <GrupoRestriccion("Librerías")> Librerias
        <GrupoRestriccion("Librería")> Libreria
        <GrupoRestriccion("Complementos")> Complementos
        <GrupoRestriccion("Complemento")> Complemento
        ''' <summary>
        ''' Other names that 007's screens, controls and action classes tag themselves with. Each stands for the
        ''' model type it works on, so every value keeps its one AttMetaClase class (UIRepo.CargarInfoTipos).
        ''' </summary>
        AplicacionAdHoc = Aplicacion
        ''' <summary>
        ''' An alias copies the value of the member it names, so Carpeta, Indicador, Variable and
        ''' the other Objeto aliases all equal 23 and compare equal to Objeto. Converting such a
        ''' value to text with ToString may yield any of the equal names, and Enum.GetValues returns
        ''' a separate entry for each alias.
        ''' </summary>
        Carpeta = Objeto
        CarpetaObjeto = Objeto
        ColumnaGrid = ObjetoConsulta
        Conexion = Tecnologias
        ''' <summary>
        ''' Cualquiera and every other alias of Repo equal 0, the value of an unassigned TiposBase.
        ''' </summary>
        Cualquiera = Repo
        DataProfiling = Campo
        Database = Databases
        Departamento = Usuario
        ElementoFiltroConsulta = FiltroConsulta
        Filtro = FiltroConsulta
        FiltroConsultaGrupo = FiltroConsulta
        FiltroDeConsulta = FiltrosConsultas
        Filtro_consulta = FiltroConsulta
        FiltrosConsultasNodo = FiltrosConsultas
        Generica = Repo
        HojasCatalogo = Hojas
        Indicador = Objeto
        Jerarquia = JerarquiaConsulta
        Libreria_Clase = Libreria
        MotorBi = Consulta
        NADA = Repo
        NODO_OBJETO_EN_TABLA = Objeto
        NODO_TABLA_RELACIONADA = Tabla
        NONE = Repo
        Ninguno = Repo
        ObjetoConsultadoConjunto = ObjetoConsulta
        Opciones = Objeto
        ParamentroAccionPanel = ParametroAccionPanel
        Parametro_dinamico = FiltroConsulta
        PlantillaGlobal = Plantilla
        Plantyilla = Plantilla
        Repositorio = Repo
        SeleccionCampoConsulta = ObjetoConsulta
        Seleccionador = Campo
        SeleccionadorCatalogos = Catalogos
        SeleccionadorPaneles = Paneles
        SincronizarTablas = Tablas
        TablaCatalogoReal = TablaReal
        TablasCatalogo = Tablas
        TablasReal = TablaReal
        TareaAccion = Accion
        Tareas = Planificaciones
        UCRELACION = Relacion
        UI_Catalogo = Catalogos
        Undefined = Repo
        Variable = Objeto
        bi_grid = Panel
        cInfoTuent = Objeto
        frmVerTexto = Repo
        generales = Repo
        iRepositorio = Repo
        ''' <summary>
        ''' A member appended after this line without an explicit value would take FiltrosConsultas
        ''' plus one, which is 48 and collides with FiltroConsulta. New sequential members therefore
        ''' belong before the aliases.
        ''' </summary>
        ucBotonFiltrosPanel = FiltrosConsultas
    End Enum
    Public Interface IUIBase
        Function AbrirPropiedades() As Boolean
        Sub EjecutarTests()
    End Interface
End Namespace
#End Region
#Region "Aplicaciones"

Namespace Aplicaciones
	Public Enum PerfilesPredeterminados
		SoloLectura
		ControlTotal
		Oculto
	End Enum

	Public Enum TipoTamanyoColumna
		Completo
		Automatico
		Manual
	End Enum
	Public Enum TiposPresentacion
		Tabla
		Grafico
		MapaCalor
		Web
		Arbol
		Medidor
		Imagen
		Texto
		Formulario
		Mapa
		QBasic
	End Enum
	Public Enum TiposAccionPanel
		Accion
		Preaccion
		Posaccion
	End Enum
	Public Enum TiposDivisionPanel
		DivisionHorizontal
		DivisionVertical
		DivisionPestanyas
	End Enum
	''' <summary>
	''' Default is bracketed because it is a reserved word. It is last (4), so an unassigned
	''' DrawingStyles reads as Emboss, not Default.
	''' </summary>
	Public Enum DrawingStyles
		Emboss
		Cylinder
		Wedge
		LightToDark
		[Default]
	End Enum

	Public Enum TiposCabecera
		<Framework.Reflection.AttEnumDescripcion("Cabecera o pestañas")> OmitirPestanaUnica
		<Framework.Reflection.AttEnumDescripcion("Sólo pestañas")> Pestanas
	End Enum
	Public Enum TiposGraficos
		Exclusivo
        Normal
        Horizontal
    End Enum

    Public Enum LocalizacionPestanas
        Abajo
        Arriba
        Izquierda
        Derecha
    End Enum
    Public Enum TiposTratamientoCambios
        Preguntar
        Descartar
        Aceptar
    End Enum
End Namespace
#End Region
