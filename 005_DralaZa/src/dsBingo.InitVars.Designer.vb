Option Strict Off
Option Explicit On

Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableBI_REPOSITORIOS = CType(MyBase.Tables("BI_REPOSITORIOS"),BI_REPOSITORIOSDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBI_REPOSITORIOS) Is Nothing) Then
                Me.tableBI_REPOSITORIOS.InitVars
            End If
        End If
        Me.tableBI_USUARIOS = CType(MyBase.Tables("BI_USUARIOS"),BI_USUARIOSDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBI_USUARIOS) Is Nothing) Then
                Me.tableBI_USUARIOS.InitVars
            End If
        End If
        Me.tableBI_PLANIFICACIONES = CType(MyBase.Tables("BI_PLANIFICACIONES"),BI_PLANIFICACIONESDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBI_PLANIFICACIONES) Is Nothing) Then
                Me.tableBI_PLANIFICACIONES.InitVars
            End If
        End If
        Me.tableBI_TECNOLOGIAS = CType(MyBase.Tables("BI_TECNOLOGIAS"),BI_TECNOLOGIASDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBI_TECNOLOGIAS) Is Nothing) Then
                Me.tableBI_TECNOLOGIAS.InitVars
            End If
        End If
        Me.tableBI_SERVIDORES = CType(MyBase.Tables("BI_SERVIDORES"),BI_SERVIDORESDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBI_SERVIDORES) Is Nothing) Then
                Me.tableBI_SERVIDORES.InitVars
            End If
        End If
        Me.tableBI_TIPOS_DATO = CType(MyBase.Tables("BI_TIPOS_DATO"),BI_TIPOS_DATODataTable)
        If (initTable = true) Then
            If (Not (Me.tableBI_TIPOS_DATO) Is Nothing) Then
                Me.tableBI_TIPOS_DATO.InitVars
            End If
        End If
        Me.tableBI_PLANTILLAS = CType(MyBase.Tables("BI_PLANTILLAS"),BI_PLANTILLASDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBI_PLANTILLAS) Is Nothing) Then
                Me.tableBI_PLANTILLAS.InitVars
            End If
        End If
        Me.tableBI_PROPIEDADES = CType(MyBase.Tables("BI_PROPIEDADES"),BI_PROPIEDADESDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBI_PROPIEDADES) Is Nothing) Then
                Me.tableBI_PROPIEDADES.InitVars
            End If
        End If
        Me.tableBI_APLICACIONES = CType(MyBase.Tables("BI_APLICACIONES"),BI_APLICACIONESDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBI_APLICACIONES) Is Nothing) Then
                Me.tableBI_APLICACIONES.InitVars
            End If
        End If
        Me.tableBI_INFORMES = CType(MyBase.Tables("BI_INFORMES"),BI_INFORMESDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBI_INFORMES) Is Nothing) Then
                Me.tableBI_INFORMES.InitVars
            End If
        End If
        Me.tableBI_PANELES = CType(MyBase.Tables("BI_PANELES"),BI_PANELESDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBI_PANELES) Is Nothing) Then
                Me.tableBI_PANELES.InitVars
            End If
        End If
        Me.tableBI_CONSULTAS = CType(MyBase.Tables("BI_CONSULTAS"),BI_CONSULTASDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBI_CONSULTAS) Is Nothing) Then
                Me.tableBI_CONSULTAS.InitVars
            End If
        End If
        Me.tableBI_OBJETOS_CONSULTA = CType(MyBase.Tables("BI_OBJETOS_CONSULTA"),BI_OBJETOS_CONSULTADataTable)
        If (initTable = true) Then
            If (Not (Me.tableBI_OBJETOS_CONSULTA) Is Nothing) Then
                Me.tableBI_OBJETOS_CONSULTA.InitVars
            End If
        End If
        Me.tableBI_FORMATOS_CONDICIONALES = CType(MyBase.Tables("BI_FORMATOS_CONDICIONALES"),BI_FORMATOS_CONDICIONALESDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBI_FORMATOS_CONDICIONALES) Is Nothing) Then
                Me.tableBI_FORMATOS_CONDICIONALES.InitVars
            End If
        End If
        Me.tableBI_JERARQUIAS_CONSULTA = CType(MyBase.Tables("BI_JERARQUIAS_CONSULTA"),BI_JERARQUIAS_CONSULTADataTable)
        If (initTable = true) Then
            If (Not (Me.tableBI_JERARQUIAS_CONSULTA) Is Nothing) Then
                Me.tableBI_JERARQUIAS_CONSULTA.InitVars
            End If
        End If
        Me.tableBI_FILTROS_CONSULTAS = CType(MyBase.Tables("BI_FILTROS_CONSULTAS"),BI_FILTROS_CONSULTASDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBI_FILTROS_CONSULTAS) Is Nothing) Then
                Me.tableBI_FILTROS_CONSULTAS.InitVars
            End If
        End If
        Me.tableBI_ORDENACIONES_CONSULTA = CType(MyBase.Tables("BI_ORDENACIONES_CONSULTA"),BI_ORDENACIONES_CONSULTADataTable)
        If (initTable = true) Then
            If (Not (Me.tableBI_ORDENACIONES_CONSULTA) Is Nothing) Then
                Me.tableBI_ORDENACIONES_CONSULTA.InitVars
            End If
        End If
        Me.tableBI_SERIES = CType(MyBase.Tables("BI_SERIES"),BI_SERIESDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBI_SERIES) Is Nothing) Then
                Me.tableBI_SERIES.InitVars
            End If
        End If
        Me.tableBI_ACCIONES_PANEL = CType(MyBase.Tables("BI_ACCIONES_PANEL"),BI_ACCIONES_PANELDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBI_ACCIONES_PANEL) Is Nothing) Then
                Me.tableBI_ACCIONES_PANEL.InitVars
            End If
        End If
        Me.tableBI_PARAMETROS_ACCION_PANEL = CType(MyBase.Tables("BI_PARAMETROS_ACCION_PANEL"),BI_PARAMETROS_ACCION_PANELDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBI_PARAMETROS_ACCION_PANEL) Is Nothing) Then
                Me.tableBI_PARAMETROS_ACCION_PANEL.InitVars
            End If
        End If
        Me.tableBI_DEPENDENCIAS = CType(MyBase.Tables("BI_DEPENDENCIAS"),BI_DEPENDENCIASDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBI_DEPENDENCIAS) Is Nothing) Then
                Me.tableBI_DEPENDENCIAS.InitVars
            End If
        End If
        Me.tableBI_EXCEPCIONES_DEPENDENCIA = CType(MyBase.Tables("BI_EXCEPCIONES_DEPENDENCIA"),BI_EXCEPCIONES_DEPENDENCIADataTable)
        If (initTable = true) Then
            If (Not (Me.tableBI_EXCEPCIONES_DEPENDENCIA) Is Nothing) Then
                Me.tableBI_EXCEPCIONES_DEPENDENCIA.InitVars
            End If
        End If
        Me.tableBI_PERMISOS = CType(MyBase.Tables("BI_PERMISOS"),BI_PERMISOSDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBI_PERMISOS) Is Nothing) Then
                Me.tableBI_PERMISOS.InitVars
            End If
        End If
        Me.tableBI_COMPLEMENTOS = CType(MyBase.Tables("BI_COMPLEMENTOS"),BI_COMPLEMENTOSDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBI_COMPLEMENTOS) Is Nothing) Then
                Me.tableBI_COMPLEMENTOS.InitVars
            End If
        End If
        Me.tableBI_CATALOGOS = CType(MyBase.Tables("BI_CATALOGOS"),BI_CATALOGOSDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBI_CATALOGOS) Is Nothing) Then
                Me.tableBI_CATALOGOS.InitVars
            End If
        End If
        Me.tableBI_HOJAS = CType(MyBase.Tables("BI_HOJAS"),BI_HOJASDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBI_HOJAS) Is Nothing) Then
                Me.tableBI_HOJAS.InitVars
            End If
        End If
        Me.tableBI_TABLAS_EN_HOJAS = CType(MyBase.Tables("BI_TABLAS_EN_HOJAS"),BI_TABLAS_EN_HOJASDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBI_TABLAS_EN_HOJAS) Is Nothing) Then
                Me.tableBI_TABLAS_EN_HOJAS.InitVars
            End If
        End If
        Me.tableBI_OBJETOS = CType(MyBase.Tables("BI_OBJETOS"),BI_OBJETOSDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBI_OBJETOS) Is Nothing) Then
                Me.tableBI_OBJETOS.InitVars
            End If
        End If
        Me.tableBI_RELACIONES = CType(MyBase.Tables("BI_RELACIONES"),BI_RELACIONESDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBI_RELACIONES) Is Nothing) Then
                Me.tableBI_RELACIONES.InitVars
            End If
        End If
        Me.tableBI_CAMPOS_EN_RELACIONES = CType(MyBase.Tables("BI_CAMPOS_EN_RELACIONES"),BI_CAMPOS_EN_RELACIONESDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBI_CAMPOS_EN_RELACIONES) Is Nothing) Then
                Me.tableBI_CAMPOS_EN_RELACIONES.InitVars
            End If
        End If
        Me.tableBI_TABLAS = CType(MyBase.Tables("BI_TABLAS"),BI_TABLASDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBI_TABLAS) Is Nothing) Then
                Me.tableBI_TABLAS.InitVars
            End If
        End If
        Me.tableBI_CAMPOS = CType(MyBase.Tables("BI_CAMPOS"),BI_CAMPOSDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBI_CAMPOS) Is Nothing) Then
                Me.tableBI_CAMPOS.InitVars
            End If
        End If
        Me.tableBI_PARAMETROS_CATALOGO = CType(MyBase.Tables("BI_PARAMETROS_CATALOGO"),BI_PARAMETROS_CATALOGODataTable)
        If (initTable = true) Then
            If (Not (Me.tableBI_PARAMETROS_CATALOGO) Is Nothing) Then
                Me.tableBI_PARAMETROS_CATALOGO.InitVars
            End If
        End If
        Me.tableBI_ACCIONES = CType(MyBase.Tables("BI_ACCIONES"),BI_ACCIONESDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBI_ACCIONES) Is Nothing) Then
                Me.tableBI_ACCIONES.InitVars
            End If
        End If
        Me.tableBI_PARAMETROS = CType(MyBase.Tables("BI_PARAMETROS"),BI_PARAMETROSDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBI_PARAMETROS) Is Nothing) Then
                Me.tableBI_PARAMETROS.InitVars
            End If
        End If
        Me.tableBI_LIBRERIAS = CType(MyBase.Tables("BI_LIBRERIAS"),BI_LIBRERIASDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBI_LIBRERIAS) Is Nothing) Then
                Me.tableBI_LIBRERIAS.InitVars
            End If
        End If
        Me.tableBI_GUIDS = CType(MyBase.Tables("BI_GUIDS"),BI_GUIDSDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBI_GUIDS) Is Nothing) Then
                Me.tableBI_GUIDS.InitVars
            End If
        End If
        Me.tableBI_ID = CType(MyBase.Tables("BI_ID"),BI_IDDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBI_ID) Is Nothing) Then
                Me.tableBI_ID.InitVars
            End If
        End If
        Me.tableBI_LOG_SESIONES = CType(MyBase.Tables("BI_LOG_SESIONES"),BI_LOG_SESIONESDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBI_LOG_SESIONES) Is Nothing) Then
                Me.tableBI_LOG_SESIONES.InitVars
            End If
        End If
        Me.tableBI_LOG_CONSULTAS = CType(MyBase.Tables("BI_LOG_CONSULTAS"),BI_LOG_CONSULTASDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBI_LOG_CONSULTAS) Is Nothing) Then
                Me.tableBI_LOG_CONSULTAS.InitVars
            End If
        End If
        Me.tableBI_LOG_DESCARGAS = CType(MyBase.Tables("BI_LOG_DESCARGAS"),BI_LOG_DESCARGASDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBI_LOG_DESCARGAS) Is Nothing) Then
                Me.tableBI_LOG_DESCARGAS.InitVars
            End If
        End If
        Me.tableBI_LOG_ACCIONES = CType(MyBase.Tables("BI_LOG_ACCIONES"),BI_LOG_ACCIONESDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBI_LOG_ACCIONES) Is Nothing) Then
                Me.tableBI_LOG_ACCIONES.InitVars
            End If
        End If
        Me.relationFK_BI_USUARIOS_BI_USUARIOS = Me.Relations("FK_BI_USUARIOS_BI_USUARIOS")
        Me.relationFK_BI_REPOSITORIOS_BI_USUARIOS = Me.Relations("FK_BI_REPOSITORIOS_BI_USUARIOS")
        Me.relationFK_BI_USUARIOS_BI_PLANIFICACIONES = Me.Relations("FK_BI_USUARIOS_BI_PLANIFICACIONES")
        Me.relationFK_BI_REPOSITORIOS_BI_TECNOLOGIAS = Me.Relations("FK_BI_REPOSITORIOS_BI_TECNOLOGIAS")
        Me.relationFK_BI_TECNOLOGIAS_BI_SERVIDORES = Me.Relations("FK_BI_TECNOLOGIAS_BI_SERVIDORES")
        Me.relationFK_BI_TECNOLOGIAS_BI_TIPOS_DATO = Me.Relations("FK_BI_TECNOLOGIAS_BI_TIPOS_DATO")
        Me.relationFK_BI_PLANTILLAS_BI_PLANTILLAS = Me.Relations("FK_BI_PLANTILLAS_BI_PLANTILLAS")
        Me.relationFK_BI_APLICACIONES_BI_PLANTILLAS = Me.Relations("FK_BI_APLICACIONES_BI_PLANTILLAS")
        Me.relationFK_BI_REPOSITORIOS_BI_PLANTILLAS = Me.Relations("FK_BI_REPOSITORIOS_BI_PLANTILLAS")
        Me.relationFK_BI_PANELES_BI_PROPIEDADES = Me.Relations("FK_BI_PANELES_BI_PROPIEDADES")
        Me.relationFK_BI_PLANTILLAS_BI_PROPIEDADES = Me.Relations("FK_BI_PLANTILLAS_BI_PROPIEDADES")
        Me.relationFK_BI_REPOSITORIOS_BI_APLICACIONES = Me.Relations("FK_BI_REPOSITORIOS_BI_APLICACIONES")
        Me.relationFK_BI_INFORMES_BI_INFORMES = Me.Relations("FK_BI_INFORMES_BI_INFORMES")
        Me.relationFK_BI_APLICACIONES_BI_INFORMES = Me.Relations("FK_BI_APLICACIONES_BI_INFORMES")
        Me.relationFK_BI_PANELES_BI_PANELES = Me.Relations("FK_BI_PANELES_BI_PANELES")
        Me.relationFK_BI_INFORMES_BI_PANELES = Me.Relations("FK_BI_INFORMES_BI_PANELES")
        Me.relationFK_BI_PANELES_BI_CONSULTAS = Me.Relations("FK_BI_PANELES_BI_CONSULTAS")
        Me.relationFK_BI_CONSULTAS_BI_OBJETOS_CONSULTA = Me.Relations("FK_BI_CONSULTAS_BI_OBJETOS_CONSULTA")
        Me.relationFK_BI_OBJETOS_CONSULTA_BI_FORMATOS_CONDICIONALES = Me.Relations("FK_BI_OBJETOS_CONSULTA_BI_FORMATOS_CONDICIONALES")
        Me.relationFK_BI_OBJETOS_CONSULTA_BI_JERARQUIAS_CONSULTA = Me.Relations("FK_BI_OBJETOS_CONSULTA_BI_JERARQUIAS_CONSULTA")
        Me.relationFK_BI_FILTROS_CONSULTAS_BI_FILTROS_CONSULTAS = Me.Relations("FK_BI_FILTROS_CONSULTAS_BI_FILTROS_CONSULTAS")
        Me.relationFK_BI_OBJETOS_BI_FILTROS_CONSULTAS = Me.Relations("FK_BI_OBJETOS_BI_FILTROS_CONSULTAS")
        Me.relationFK_BI_CONSULTAS_BI_FILTROS_CONSULTAS = Me.Relations("FK_BI_CONSULTAS_BI_FILTROS_CONSULTAS")
        Me.relationFK_BI_OBJETOS_CONSULTA_BI_FILTROS_CONSULTAS = Me.Relations("FK_BI_OBJETOS_CONSULTA_BI_FILTROS_CONSULTAS")
        Me.relationFK_BI_CONSULTAS_BI_ORDENACIONES_CONSULTA = Me.Relations("FK_BI_CONSULTAS_BI_ORDENACIONES_CONSULTA")
        Me.relationFK_BI_PANELES_BI_SERIES = Me.Relations("FK_BI_PANELES_BI_SERIES")
        Me.relationFK_BI_PANELES_BI_ACCIONES_PANEL = Me.Relations("FK_BI_PANELES_BI_ACCIONES_PANEL")
        Me.relationFK_BI_ACCIONES_PANEL_BI_PARAMETROS_ACCION_PANEL = Me.Relations("FK_BI_ACCIONES_PANEL_BI_PARAMETROS_ACCION_PANEL")
        Me.relationFK_BI_INFORMES_BI_DEPENDENCIAS = Me.Relations("FK_BI_INFORMES_BI_DEPENDENCIAS")
        Me.relationFK_BI_DEPENDENCIAS_BI_EXCEPCIONES_DEPENDENCIA = Me.Relations("FK_BI_DEPENDENCIAS_BI_EXCEPCIONES_DEPENDENCIA")
        Me.relationFK_BI_CATALOGOS_BI_PERMISOS = Me.Relations("FK_BI_CATALOGOS_BI_PERMISOS")
        Me.relationFK_BI_OBJETOS_BI_PERMISOS = Me.Relations("FK_BI_OBJETOS_BI_PERMISOS")
        Me.relationFK_BI_APLICACIONES_BI_PERMISOS = Me.Relations("FK_BI_APLICACIONES_BI_PERMISOS")
        Me.relationFK_BI_INFORMES_BI_PERMISOS = Me.Relations("FK_BI_INFORMES_BI_PERMISOS")
        Me.relationFK_BI_APLICACIONES_BI_COMPLEMENTOS = Me.Relations("FK_BI_APLICACIONES_BI_COMPLEMENTOS")
        Me.relationFK_BI_REPOSITORIOS_BI_CATALOGOS = Me.Relations("FK_BI_REPOSITORIOS_BI_CATALOGOS")
        Me.relationFK_BI_APLICACIONES_BI_CATALOGOS = Me.Relations("FK_BI_APLICACIONES_BI_CATALOGOS")
        Me.relationFK_BI_CATALOGOS_BI_HOJAS = Me.Relations("FK_BI_CATALOGOS_BI_HOJAS")
        Me.relationFK_BI_HOJAS_BI_TABLAS_EN_HOJAS = Me.Relations("FK_BI_HOJAS_BI_TABLAS_EN_HOJAS")
        Me.relationFK_BI_OBJETOS_BI_OBJETOS = Me.Relations("FK_BI_OBJETOS_BI_OBJETOS")
        Me.relationFK_BI_CATALOGOS_BI_OBJETOS = Me.Relations("FK_BI_CATALOGOS_BI_OBJETOS")
        Me.relationFK_BI_CATALOGOS_BI_RELACIONES = Me.Relations("FK_BI_CATALOGOS_BI_RELACIONES")
        Me.relationFK_BI_RELACIONES_BI_CAMPOS_EN_RELACIONES = Me.Relations("FK_BI_RELACIONES_BI_CAMPOS_EN_RELACIONES")
        Me.relationFK_BI_CATALOGOS_BI_TABLAS = Me.Relations("FK_BI_CATALOGOS_BI_TABLAS")
        Me.relationFK_BI_TABLAS_BI_CAMPOS = Me.Relations("FK_BI_TABLAS_BI_CAMPOS")
        Me.relationFK_BI_CATALOGOS_BI_PARAMETROS_CATALOGO = Me.Relations("FK_BI_CATALOGOS_BI_PARAMETROS_CATALOGO")
        Me.relationFK_BI_ACCIONES_BI_ACCIONES = Me.Relations("FK_BI_ACCIONES_BI_ACCIONES")
        Me.relationFK_BI_CATALOGOS_BI_ACCIONES = Me.Relations("FK_BI_CATALOGOS_BI_ACCIONES")
        Me.relationFK_BI_ACCIONES_BI_PARAMETROS = Me.Relations("FK_BI_ACCIONES_BI_PARAMETROS")
        Me.relationFK_BI_CATALOGOS_BI_LIBRERIAS = Me.Relations("FK_BI_CATALOGOS_BI_LIBRERIAS")
        Me.relationFK_BI_LOG_SESIONES_BI_LOG_CONSULTAS = Me.Relations("FK_BI_LOG_SESIONES_BI_LOG_CONSULTAS")
        Me.relationFK_BI_LOG_SESIONES_BI_LOG_DESCARGAS = Me.Relations("FK_BI_LOG_SESIONES_BI_LOG_DESCARGAS")
        Me.relationFK_BI_LOG_SESIONES_BI_LOG_ACCIONES = Me.Relations("FK_BI_LOG_SESIONES_BI_LOG_ACCIONES")
    End Sub
    
End Class
