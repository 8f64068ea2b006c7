Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "dsBingo"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsCoder.xsd"
        Me.EnforceConstraints = false
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableBI_REPOSITORIOS = New BI_REPOSITORIOSDataTable()
        MyBase.Tables.Add(Me.tableBI_REPOSITORIOS)
        Me.tableBI_USUARIOS = New BI_USUARIOSDataTable()
        MyBase.Tables.Add(Me.tableBI_USUARIOS)
        Me.tableBI_PLANIFICACIONES = New BI_PLANIFICACIONESDataTable()
        MyBase.Tables.Add(Me.tableBI_PLANIFICACIONES)
        Me.tableBI_TECNOLOGIAS = New BI_TECNOLOGIASDataTable()
        MyBase.Tables.Add(Me.tableBI_TECNOLOGIAS)
        Me.tableBI_SERVIDORES = New BI_SERVIDORESDataTable()
        MyBase.Tables.Add(Me.tableBI_SERVIDORES)
        Me.tableBI_TIPOS_DATO = New BI_TIPOS_DATODataTable()
        MyBase.Tables.Add(Me.tableBI_TIPOS_DATO)
        Me.tableBI_PLANTILLAS = New BI_PLANTILLASDataTable()
        MyBase.Tables.Add(Me.tableBI_PLANTILLAS)
        Me.tableBI_PROPIEDADES = New BI_PROPIEDADESDataTable()
        MyBase.Tables.Add(Me.tableBI_PROPIEDADES)
        Me.tableBI_APLICACIONES = New BI_APLICACIONESDataTable()
        MyBase.Tables.Add(Me.tableBI_APLICACIONES)
        Me.tableBI_INFORMES = New BI_INFORMESDataTable()
        MyBase.Tables.Add(Me.tableBI_INFORMES)
        Me.tableBI_PANELES = New BI_PANELESDataTable()
        MyBase.Tables.Add(Me.tableBI_PANELES)
        Me.tableBI_CONSULTAS = New BI_CONSULTASDataTable()
        MyBase.Tables.Add(Me.tableBI_CONSULTAS)
        Me.tableBI_OBJETOS_CONSULTA = New BI_OBJETOS_CONSULTADataTable()
        MyBase.Tables.Add(Me.tableBI_OBJETOS_CONSULTA)
        Me.tableBI_FORMATOS_CONDICIONALES = New BI_FORMATOS_CONDICIONALESDataTable()
        MyBase.Tables.Add(Me.tableBI_FORMATOS_CONDICIONALES)
        Me.tableBI_JERARQUIAS_CONSULTA = New BI_JERARQUIAS_CONSULTADataTable()
        MyBase.Tables.Add(Me.tableBI_JERARQUIAS_CONSULTA)
        Me.tableBI_FILTROS_CONSULTAS = New BI_FILTROS_CONSULTASDataTable()
        MyBase.Tables.Add(Me.tableBI_FILTROS_CONSULTAS)
        Me.tableBI_ORDENACIONES_CONSULTA = New BI_ORDENACIONES_CONSULTADataTable()
        MyBase.Tables.Add(Me.tableBI_ORDENACIONES_CONSULTA)
        Me.tableBI_SERIES = New BI_SERIESDataTable()
        MyBase.Tables.Add(Me.tableBI_SERIES)
        Me.tableBI_ACCIONES_PANEL = New BI_ACCIONES_PANELDataTable()
        MyBase.Tables.Add(Me.tableBI_ACCIONES_PANEL)
        Me.tableBI_PARAMETROS_ACCION_PANEL = New BI_PARAMETROS_ACCION_PANELDataTable()
        MyBase.Tables.Add(Me.tableBI_PARAMETROS_ACCION_PANEL)
        Me.tableBI_DEPENDENCIAS = New BI_DEPENDENCIASDataTable()
        MyBase.Tables.Add(Me.tableBI_DEPENDENCIAS)
        Me.tableBI_EXCEPCIONES_DEPENDENCIA = New BI_EXCEPCIONES_DEPENDENCIADataTable()
        MyBase.Tables.Add(Me.tableBI_EXCEPCIONES_DEPENDENCIA)
        Me.tableBI_PERMISOS = New BI_PERMISOSDataTable()
        MyBase.Tables.Add(Me.tableBI_PERMISOS)
        Me.tableBI_COMPLEMENTOS = New BI_COMPLEMENTOSDataTable()
        MyBase.Tables.Add(Me.tableBI_COMPLEMENTOS)
        Me.tableBI_CATALOGOS = New BI_CATALOGOSDataTable()
        MyBase.Tables.Add(Me.tableBI_CATALOGOS)
        Me.tableBI_HOJAS = New BI_HOJASDataTable()
        MyBase.Tables.Add(Me.tableBI_HOJAS)
        Me.tableBI_TABLAS_EN_HOJAS = New BI_TABLAS_EN_HOJASDataTable()
        MyBase.Tables.Add(Me.tableBI_TABLAS_EN_HOJAS)
        Me.tableBI_OBJETOS = New BI_OBJETOSDataTable()
        MyBase.Tables.Add(Me.tableBI_OBJETOS)
        Me.tableBI_RELACIONES = New BI_RELACIONESDataTable()
        MyBase.Tables.Add(Me.tableBI_RELACIONES)
        Me.tableBI_CAMPOS_EN_RELACIONES = New BI_CAMPOS_EN_RELACIONESDataTable()
        MyBase.Tables.Add(Me.tableBI_CAMPOS_EN_RELACIONES)
        Me.tableBI_TABLAS = New BI_TABLASDataTable()
        MyBase.Tables.Add(Me.tableBI_TABLAS)
        Me.tableBI_CAMPOS = New BI_CAMPOSDataTable()
        MyBase.Tables.Add(Me.tableBI_CAMPOS)
        Me.tableBI_PARAMETROS_CATALOGO = New BI_PARAMETROS_CATALOGODataTable()
        MyBase.Tables.Add(Me.tableBI_PARAMETROS_CATALOGO)
        Me.tableBI_ACCIONES = New BI_ACCIONESDataTable()
        MyBase.Tables.Add(Me.tableBI_ACCIONES)
        Me.tableBI_PARAMETROS = New BI_PARAMETROSDataTable()
        MyBase.Tables.Add(Me.tableBI_PARAMETROS)
        Me.tableBI_LIBRERIAS = New BI_LIBRERIASDataTable()
        MyBase.Tables.Add(Me.tableBI_LIBRERIAS)
        Me.tableBI_GUIDS = New BI_GUIDSDataTable()
        MyBase.Tables.Add(Me.tableBI_GUIDS)
        Me.tableBI_ID = New BI_IDDataTable()
        MyBase.Tables.Add(Me.tableBI_ID)
        Me.tableBI_LOG_SESIONES = New BI_LOG_SESIONESDataTable()
        MyBase.Tables.Add(Me.tableBI_LOG_SESIONES)
        Me.tableBI_LOG_CONSULTAS = New BI_LOG_CONSULTASDataTable()
        MyBase.Tables.Add(Me.tableBI_LOG_CONSULTAS)
        Me.tableBI_LOG_DESCARGAS = New BI_LOG_DESCARGASDataTable()
        MyBase.Tables.Add(Me.tableBI_LOG_DESCARGAS)
        Me.tableBI_LOG_ACCIONES = New BI_LOG_ACCIONESDataTable()
        MyBase.Tables.Add(Me.tableBI_LOG_ACCIONES)
        Dim fkc As Global.System.Data.ForeignKeyConstraint
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_USUARIOS_BI_USUARIOS", New Global.System.Data.DataColumn() {Me.tableBI_USUARIOS.ID_USUARIOColumn}, New Global.System.Data.DataColumn() {Me.tableBI_USUARIOS.ID_USUARIO_PADREColumn})
        Me.tableBI_USUARIOS.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_REPOSITORIOS_BI_USUARIOS", New Global.System.Data.DataColumn() {Me.tableBI_REPOSITORIOS.ID_REPOSITORIOColumn}, New Global.System.Data.DataColumn() {Me.tableBI_USUARIOS.ID_REPOSITORIOColumn})
        Me.tableBI_USUARIOS.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_USUARIOS_BI_PLANIFICACIONES", New Global.System.Data.DataColumn() {Me.tableBI_USUARIOS.ID_USUARIOColumn}, New Global.System.Data.DataColumn() {Me.tableBI_PLANIFICACIONES.ID_USUARIOColumn})
        Me.tableBI_PLANIFICACIONES.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_REPOSITORIOS_BI_TECNOLOGIAS", New Global.System.Data.DataColumn() {Me.tableBI_REPOSITORIOS.ID_REPOSITORIOColumn}, New Global.System.Data.DataColumn() {Me.tableBI_TECNOLOGIAS.ID_REPOSITORIOColumn})
        Me.tableBI_TECNOLOGIAS.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_TECNOLOGIAS_BI_SERVIDORES", New Global.System.Data.DataColumn() {Me.tableBI_TECNOLOGIAS.ID_TECNOLOGIAColumn}, New Global.System.Data.DataColumn() {Me.tableBI_SERVIDORES.ID_TECNOLOGIAColumn})
        Me.tableBI_SERVIDORES.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_TECNOLOGIAS_BI_TIPOS_DATO", New Global.System.Data.DataColumn() {Me.tableBI_TECNOLOGIAS.ID_TECNOLOGIAColumn}, New Global.System.Data.DataColumn() {Me.tableBI_TIPOS_DATO.ID_TECNOLOGIAColumn})
        Me.tableBI_TIPOS_DATO.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_PLANTILLAS_BI_PLANTILLAS", New Global.System.Data.DataColumn() {Me.tableBI_PLANTILLAS.ID_PLANTILLAColumn}, New Global.System.Data.DataColumn() {Me.tableBI_PLANTILLAS.ID_PLANTILLA_PADREColumn})
        Me.tableBI_PLANTILLAS.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_APLICACIONES_BI_PLANTILLAS", New Global.System.Data.DataColumn() {Me.tableBI_APLICACIONES.ID_APLICACIONColumn}, New Global.System.Data.DataColumn() {Me.tableBI_PLANTILLAS.ID_APLICACIONColumn})
        Me.tableBI_PLANTILLAS.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_REPOSITORIOS_BI_PLANTILLAS", New Global.System.Data.DataColumn() {Me.tableBI_REPOSITORIOS.ID_REPOSITORIOColumn}, New Global.System.Data.DataColumn() {Me.tableBI_PLANTILLAS.ID_REPOSITORIOColumn})
        Me.tableBI_PLANTILLAS.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_PANELES_BI_PROPIEDADES", New Global.System.Data.DataColumn() {Me.tableBI_PANELES.ID_PANELColumn}, New Global.System.Data.DataColumn() {Me.tableBI_PROPIEDADES.ID_PANELColumn})
        Me.tableBI_PROPIEDADES.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_PLANTILLAS_BI_PROPIEDADES", New Global.System.Data.DataColumn() {Me.tableBI_PLANTILLAS.ID_PLANTILLAColumn}, New Global.System.Data.DataColumn() {Me.tableBI_PROPIEDADES.ID_PLANTILLAColumn})
        Me.tableBI_PROPIEDADES.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_REPOSITORIOS_BI_APLICACIONES", New Global.System.Data.DataColumn() {Me.tableBI_REPOSITORIOS.ID_REPOSITORIOColumn}, New Global.System.Data.DataColumn() {Me.tableBI_APLICACIONES.ID_REPOSITORIOColumn})
        Me.tableBI_APLICACIONES.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_INFORMES_BI_INFORMES", New Global.System.Data.DataColumn() {Me.tableBI_INFORMES.ID_INFORMEColumn}, New Global.System.Data.DataColumn() {Me.tableBI_INFORMES.ID_INFORME_PADREColumn})
        Me.tableBI_INFORMES.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_APLICACIONES_BI_INFORMES", New Global.System.Data.DataColumn() {Me.tableBI_APLICACIONES.ID_APLICACIONColumn}, New Global.System.Data.DataColumn() {Me.tableBI_INFORMES.ID_APLICACIONColumn})
        Me.tableBI_INFORMES.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_PANELES_BI_PANELES", New Global.System.Data.DataColumn() {Me.tableBI_PANELES.ID_PANELColumn}, New Global.System.Data.DataColumn() {Me.tableBI_PANELES.ID_PANEL_PADREColumn})
        Me.tableBI_PANELES.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_INFORMES_BI_PANELES", New Global.System.Data.DataColumn() {Me.tableBI_INFORMES.ID_INFORMEColumn}, New Global.System.Data.DataColumn() {Me.tableBI_PANELES.ID_INFORMEColumn})
        Me.tableBI_PANELES.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_PANELES_BI_CONSULTAS", New Global.System.Data.DataColumn() {Me.tableBI_PANELES.ID_PANELColumn}, New Global.System.Data.DataColumn() {Me.tableBI_CONSULTAS.ID_PANELColumn})
        Me.tableBI_CONSULTAS.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_CONSULTAS_BI_OBJETOS_CONSULTA", New Global.System.Data.DataColumn() {Me.tableBI_CONSULTAS.ID_CONSULTAColumn}, New Global.System.Data.DataColumn() {Me.tableBI_OBJETOS_CONSULTA.ID_CONSULTAColumn})
        Me.tableBI_OBJETOS_CONSULTA.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_OBJETOS_CONSULTA_BI_FORMATOS_CONDICIONALES", New Global.System.Data.DataColumn() {Me.tableBI_OBJETOS_CONSULTA.ID_OBJETO_CONSULTAColumn}, New Global.System.Data.DataColumn() {Me.tableBI_FORMATOS_CONDICIONALES.ID_OBJETO_CONSULTAColumn})
        Me.tableBI_FORMATOS_CONDICIONALES.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_OBJETOS_CONSULTA_BI_JERARQUIAS_CONSULTA", New Global.System.Data.DataColumn() {Me.tableBI_OBJETOS_CONSULTA.ID_OBJETO_CONSULTAColumn}, New Global.System.Data.DataColumn() {Me.tableBI_JERARQUIAS_CONSULTA.ID_OBJETO_CONSULTAColumn})
        Me.tableBI_JERARQUIAS_CONSULTA.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_FILTROS_CONSULTAS_BI_FILTROS_CONSULTAS", New Global.System.Data.DataColumn() {Me.tableBI_FILTROS_CONSULTAS.ID_FILTRO_CONSULTAColumn}, New Global.System.Data.DataColumn() {Me.tableBI_FILTROS_CONSULTAS.ID_FILTRO_CONSULTA_PADREColumn})
        Me.tableBI_FILTROS_CONSULTAS.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_OBJETOS_BI_FILTROS_CONSULTAS", New Global.System.Data.DataColumn() {Me.tableBI_OBJETOS.ID_OBJETOColumn}, New Global.System.Data.DataColumn() {Me.tableBI_FILTROS_CONSULTAS.ID_OBJETOColumn})
        Me.tableBI_FILTROS_CONSULTAS.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_CONSULTAS_BI_FILTROS_CONSULTAS", New Global.System.Data.DataColumn() {Me.tableBI_CONSULTAS.ID_CONSULTAColumn}, New Global.System.Data.DataColumn() {Me.tableBI_FILTROS_CONSULTAS.ID_CONSULTAColumn})
        Me.tableBI_FILTROS_CONSULTAS.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_OBJETOS_CONSULTA_BI_FILTROS_CONSULTAS", New Global.System.Data.DataColumn() {Me.tableBI_OBJETOS_CONSULTA.ID_OBJETO_CONSULTAColumn}, New Global.System.Data.DataColumn() {Me.tableBI_FILTROS_CONSULTAS.ID_OBJETO_CONSULTAColumn})
        Me.tableBI_FILTROS_CONSULTAS.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_CONSULTAS_BI_ORDENACIONES_CONSULTA", New Global.System.Data.DataColumn() {Me.tableBI_CONSULTAS.ID_CONSULTAColumn}, New Global.System.Data.DataColumn() {Me.tableBI_ORDENACIONES_CONSULTA.ID_CONSULTAColumn})
        Me.tableBI_ORDENACIONES_CONSULTA.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_PANELES_BI_SERIES", New Global.System.Data.DataColumn() {Me.tableBI_PANELES.ID_PANELColumn}, New Global.System.Data.DataColumn() {Me.tableBI_SERIES.ID_PANELColumn})
        Me.tableBI_SERIES.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_PANELES_BI_ACCIONES_PANEL", New Global.System.Data.DataColumn() {Me.tableBI_PANELES.ID_PANELColumn}, New Global.System.Data.DataColumn() {Me.tableBI_ACCIONES_PANEL.ID_PANELColumn})
        Me.tableBI_ACCIONES_PANEL.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_ACCIONES_PANEL_BI_PARAMETROS_ACCION_PANEL", New Global.System.Data.DataColumn() {Me.tableBI_ACCIONES_PANEL.ID_ACCION_PANELColumn}, New Global.System.Data.DataColumn() {Me.tableBI_PARAMETROS_ACCION_PANEL.ID_ACCION_PANELColumn})
        Me.tableBI_PARAMETROS_ACCION_PANEL.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_INFORMES_BI_DEPENDENCIAS", New Global.System.Data.DataColumn() {Me.tableBI_INFORMES.ID_INFORMEColumn}, New Global.System.Data.DataColumn() {Me.tableBI_DEPENDENCIAS.ID_INFORMEColumn})
        Me.tableBI_DEPENDENCIAS.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_DEPENDENCIAS_BI_EXCEPCIONES_DEPENDENCIA", New Global.System.Data.DataColumn() {Me.tableBI_DEPENDENCIAS.ID_DEPENDENCIAColumn}, New Global.System.Data.DataColumn() {Me.tableBI_EXCEPCIONES_DEPENDENCIA.ID_DEPENDENCIAColumn})
        Me.tableBI_EXCEPCIONES_DEPENDENCIA.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_CATALOGOS_BI_PERMISOS", New Global.System.Data.DataColumn() {Me.tableBI_CATALOGOS.ID_CATALOGOColumn}, New Global.System.Data.DataColumn() {Me.tableBI_PERMISOS.ID_CATALOGOColumn})
        Me.tableBI_PERMISOS.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_OBJETOS_BI_PERMISOS", New Global.System.Data.DataColumn() {Me.tableBI_OBJETOS.ID_OBJETOColumn}, New Global.System.Data.DataColumn() {Me.tableBI_PERMISOS.ID_OBJETOColumn})
        Me.tableBI_PERMISOS.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_APLICACIONES_BI_PERMISOS", New Global.System.Data.DataColumn() {Me.tableBI_APLICACIONES.ID_APLICACIONColumn}, New Global.System.Data.DataColumn() {Me.tableBI_PERMISOS.ID_APLICACIONColumn})
        Me.tableBI_PERMISOS.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_INFORMES_BI_PERMISOS", New Global.System.Data.DataColumn() {Me.tableBI_INFORMES.ID_INFORMEColumn}, New Global.System.Data.DataColumn() {Me.tableBI_PERMISOS.ID_INFORMEColumn})
        Me.tableBI_PERMISOS.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_APLICACIONES_BI_COMPLEMENTOS", New Global.System.Data.DataColumn() {Me.tableBI_APLICACIONES.ID_APLICACIONColumn}, New Global.System.Data.DataColumn() {Me.tableBI_COMPLEMENTOS.ID_APLICACIONColumn})
        Me.tableBI_COMPLEMENTOS.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_REPOSITORIOS_BI_CATALOGOS", New Global.System.Data.DataColumn() {Me.tableBI_REPOSITORIOS.ID_REPOSITORIOColumn}, New Global.System.Data.DataColumn() {Me.tableBI_CATALOGOS.ID_REPOSITORIOColumn})
        Me.tableBI_CATALOGOS.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_APLICACIONES_BI_CATALOGOS", New Global.System.Data.DataColumn() {Me.tableBI_APLICACIONES.ID_APLICACIONColumn}, New Global.System.Data.DataColumn() {Me.tableBI_CATALOGOS.ID_APLICACIONColumn})
        Me.tableBI_CATALOGOS.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_CATALOGOS_BI_HOJAS", New Global.System.Data.DataColumn() {Me.tableBI_CATALOGOS.ID_CATALOGOColumn}, New Global.System.Data.DataColumn() {Me.tableBI_HOJAS.ID_CATALOGOColumn})
        Me.tableBI_HOJAS.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_HOJAS_BI_TABLAS_EN_HOJAS", New Global.System.Data.DataColumn() {Me.tableBI_HOJAS.ID_HOJAColumn}, New Global.System.Data.DataColumn() {Me.tableBI_TABLAS_EN_HOJAS.ID_HOJAColumn})
        Me.tableBI_TABLAS_EN_HOJAS.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_OBJETOS_BI_OBJETOS", New Global.System.Data.DataColumn() {Me.tableBI_OBJETOS.ID_OBJETOColumn}, New Global.System.Data.DataColumn() {Me.tableBI_OBJETOS.ID_OBJETO_PADREColumn})
        Me.tableBI_OBJETOS.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_CATALOGOS_BI_OBJETOS", New Global.System.Data.DataColumn() {Me.tableBI_CATALOGOS.ID_CATALOGOColumn}, New Global.System.Data.DataColumn() {Me.tableBI_OBJETOS.ID_CATALOGOColumn})
        Me.tableBI_OBJETOS.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_CATALOGOS_BI_RELACIONES", New Global.System.Data.DataColumn() {Me.tableBI_CATALOGOS.ID_CATALOGOColumn}, New Global.System.Data.DataColumn() {Me.tableBI_RELACIONES.ID_CATALOGOColumn})
        Me.tableBI_RELACIONES.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_RELACIONES_BI_CAMPOS_EN_RELACIONES", New Global.System.Data.DataColumn() {Me.tableBI_RELACIONES.ID_RELACIONColumn}, New Global.System.Data.DataColumn() {Me.tableBI_CAMPOS_EN_RELACIONES.ID_RELACIONColumn})
        Me.tableBI_CAMPOS_EN_RELACIONES.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_CATALOGOS_BI_TABLAS", New Global.System.Data.DataColumn() {Me.tableBI_CATALOGOS.ID_CATALOGOColumn}, New Global.System.Data.DataColumn() {Me.tableBI_TABLAS.ID_CATALOGOColumn})
        Me.tableBI_TABLAS.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_TABLAS_BI_CAMPOS", New Global.System.Data.DataColumn() {Me.tableBI_TABLAS.ID_TABLAColumn}, New Global.System.Data.DataColumn() {Me.tableBI_CAMPOS.ID_TABLAColumn})
        Me.tableBI_CAMPOS.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_CATALOGOS_BI_PARAMETROS_CATALOGO", New Global.System.Data.DataColumn() {Me.tableBI_CATALOGOS.ID_CATALOGOColumn}, New Global.System.Data.DataColumn() {Me.tableBI_PARAMETROS_CATALOGO.ID_CATALOGOColumn})
        Me.tableBI_PARAMETROS_CATALOGO.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_ACCIONES_BI_ACCIONES", New Global.System.Data.DataColumn() {Me.tableBI_ACCIONES.ID_ACCIONColumn}, New Global.System.Data.DataColumn() {Me.tableBI_ACCIONES.ID_ACCION_PADREColumn})
        Me.tableBI_ACCIONES.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_CATALOGOS_BI_ACCIONES", New Global.System.Data.DataColumn() {Me.tableBI_CATALOGOS.ID_CATALOGOColumn}, New Global.System.Data.DataColumn() {Me.tableBI_ACCIONES.ID_CATALOGOColumn})
        Me.tableBI_ACCIONES.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_ACCIONES_BI_PARAMETROS", New Global.System.Data.DataColumn() {Me.tableBI_ACCIONES.ID_ACCIONColumn}, New Global.System.Data.DataColumn() {Me.tableBI_PARAMETROS.ID_ACCIONColumn})
        Me.tableBI_PARAMETROS.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_CATALOGOS_BI_LIBRERIAS", New Global.System.Data.DataColumn() {Me.tableBI_CATALOGOS.ID_CATALOGOColumn}, New Global.System.Data.DataColumn() {Me.tableBI_LIBRERIAS.ID_CATALOGOColumn})
        Me.tableBI_LIBRERIAS.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_LOG_SESIONES_BI_LOG_CONSULTAS", New Global.System.Data.DataColumn() {Me.tableBI_LOG_SESIONES.ID_LOG_SESIONColumn}, New Global.System.Data.DataColumn() {Me.tableBI_LOG_CONSULTAS.ID_LOG_SESIONColumn})
        Me.tableBI_LOG_CONSULTAS.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_LOG_SESIONES_BI_LOG_DESCARGAS", New Global.System.Data.DataColumn() {Me.tableBI_LOG_SESIONES.ID_LOG_SESIONColumn}, New Global.System.Data.DataColumn() {Me.tableBI_LOG_DESCARGAS.ID_LOG_SESIONColumn})
        Me.tableBI_LOG_DESCARGAS.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BI_LOG_SESIONES_BI_LOG_ACCIONES", New Global.System.Data.DataColumn() {Me.tableBI_LOG_SESIONES.ID_LOG_SESIONColumn}, New Global.System.Data.DataColumn() {Me.tableBI_LOG_ACCIONES.ID_LOG_SESIONColumn})
        Me.tableBI_LOG_ACCIONES.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        Me.relationFK_BI_USUARIOS_BI_USUARIOS = New Global.System.Data.DataRelation("FK_BI_USUARIOS_BI_USUARIOS", New Global.System.Data.DataColumn() {Me.tableBI_USUARIOS.ID_USUARIOColumn}, New Global.System.Data.DataColumn() {Me.tableBI_USUARIOS.ID_USUARIO_PADREColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_USUARIOS_BI_USUARIOS)
        Me.relationFK_BI_REPOSITORIOS_BI_USUARIOS = New Global.System.Data.DataRelation("FK_BI_REPOSITORIOS_BI_USUARIOS", New Global.System.Data.DataColumn() {Me.tableBI_REPOSITORIOS.ID_REPOSITORIOColumn}, New Global.System.Data.DataColumn() {Me.tableBI_USUARIOS.ID_REPOSITORIOColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_REPOSITORIOS_BI_USUARIOS)
        Me.relationFK_BI_USUARIOS_BI_PLANIFICACIONES = New Global.System.Data.DataRelation("FK_BI_USUARIOS_BI_PLANIFICACIONES", New Global.System.Data.DataColumn() {Me.tableBI_USUARIOS.ID_USUARIOColumn}, New Global.System.Data.DataColumn() {Me.tableBI_PLANIFICACIONES.ID_USUARIOColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_USUARIOS_BI_PLANIFICACIONES)
        Me.relationFK_BI_REPOSITORIOS_BI_TECNOLOGIAS = New Global.System.Data.DataRelation("FK_BI_REPOSITORIOS_BI_TECNOLOGIAS", New Global.System.Data.DataColumn() {Me.tableBI_REPOSITORIOS.ID_REPOSITORIOColumn}, New Global.System.Data.DataColumn() {Me.tableBI_TECNOLOGIAS.ID_REPOSITORIOColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_REPOSITORIOS_BI_TECNOLOGIAS)
        Me.relationFK_BI_TECNOLOGIAS_BI_SERVIDORES = New Global.System.Data.DataRelation("FK_BI_TECNOLOGIAS_BI_SERVIDORES", New Global.System.Data.DataColumn() {Me.tableBI_TECNOLOGIAS.ID_TECNOLOGIAColumn}, New Global.System.Data.DataColumn() {Me.tableBI_SERVIDORES.ID_TECNOLOGIAColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_TECNOLOGIAS_BI_SERVIDORES)
        Me.relationFK_BI_TECNOLOGIAS_BI_TIPOS_DATO = New Global.System.Data.DataRelation("FK_BI_TECNOLOGIAS_BI_TIPOS_DATO", New Global.System.Data.DataColumn() {Me.tableBI_TECNOLOGIAS.ID_TECNOLOGIAColumn}, New Global.System.Data.DataColumn() {Me.tableBI_TIPOS_DATO.ID_TECNOLOGIAColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_TECNOLOGIAS_BI_TIPOS_DATO)
        Me.relationFK_BI_PLANTILLAS_BI_PLANTILLAS = New Global.System.Data.DataRelation("FK_BI_PLANTILLAS_BI_PLANTILLAS", New Global.System.Data.DataColumn() {Me.tableBI_PLANTILLAS.ID_PLANTILLAColumn}, New Global.System.Data.DataColumn() {Me.tableBI_PLANTILLAS.ID_PLANTILLA_PADREColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_PLANTILLAS_BI_PLANTILLAS)
        Me.relationFK_BI_APLICACIONES_BI_PLANTILLAS = New Global.System.Data.DataRelation("FK_BI_APLICACIONES_BI_PLANTILLAS", New Global.System.Data.DataColumn() {Me.tableBI_APLICACIONES.ID_APLICACIONColumn}, New Global.System.Data.DataColumn() {Me.tableBI_PLANTILLAS.ID_APLICACIONColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_APLICACIONES_BI_PLANTILLAS)
        Me.relationFK_BI_REPOSITORIOS_BI_PLANTILLAS = New Global.System.Data.DataRelation("FK_BI_REPOSITORIOS_BI_PLANTILLAS", New Global.System.Data.DataColumn() {Me.tableBI_REPOSITORIOS.ID_REPOSITORIOColumn}, New Global.System.Data.DataColumn() {Me.tableBI_PLANTILLAS.ID_REPOSITORIOColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_REPOSITORIOS_BI_PLANTILLAS)
        Me.relationFK_BI_PANELES_BI_PROPIEDADES = New Global.System.Data.DataRelation("FK_BI_PANELES_BI_PROPIEDADES", New Global.System.Data.DataColumn() {Me.tableBI_PANELES.ID_PANELColumn}, New Global.System.Data.DataColumn() {Me.tableBI_PROPIEDADES.ID_PANELColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_PANELES_BI_PROPIEDADES)
        Me.relationFK_BI_PLANTILLAS_BI_PROPIEDADES = New Global.System.Data.DataRelation("FK_BI_PLANTILLAS_BI_PROPIEDADES", New Global.System.Data.DataColumn() {Me.tableBI_PLANTILLAS.ID_PLANTILLAColumn}, New Global.System.Data.DataColumn() {Me.tableBI_PROPIEDADES.ID_PLANTILLAColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_PLANTILLAS_BI_PROPIEDADES)
        Me.relationFK_BI_REPOSITORIOS_BI_APLICACIONES = New Global.System.Data.DataRelation("FK_BI_REPOSITORIOS_BI_APLICACIONES", New Global.System.Data.DataColumn() {Me.tableBI_REPOSITORIOS.ID_REPOSITORIOColumn}, New Global.System.Data.DataColumn() {Me.tableBI_APLICACIONES.ID_REPOSITORIOColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_REPOSITORIOS_BI_APLICACIONES)
        Me.relationFK_BI_INFORMES_BI_INFORMES = New Global.System.Data.DataRelation("FK_BI_INFORMES_BI_INFORMES", New Global.System.Data.DataColumn() {Me.tableBI_INFORMES.ID_INFORMEColumn}, New Global.System.Data.DataColumn() {Me.tableBI_INFORMES.ID_INFORME_PADREColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_INFORMES_BI_INFORMES)
        Me.relationFK_BI_APLICACIONES_BI_INFORMES = New Global.System.Data.DataRelation("FK_BI_APLICACIONES_BI_INFORMES", New Global.System.Data.DataColumn() {Me.tableBI_APLICACIONES.ID_APLICACIONColumn}, New Global.System.Data.DataColumn() {Me.tableBI_INFORMES.ID_APLICACIONColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_APLICACIONES_BI_INFORMES)
        Me.relationFK_BI_PANELES_BI_PANELES = New Global.System.Data.DataRelation("FK_BI_PANELES_BI_PANELES", New Global.System.Data.DataColumn() {Me.tableBI_PANELES.ID_PANELColumn}, New Global.System.Data.DataColumn() {Me.tableBI_PANELES.ID_PANEL_PADREColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_PANELES_BI_PANELES)
        Me.relationFK_BI_INFORMES_BI_PANELES = New Global.System.Data.DataRelation("FK_BI_INFORMES_BI_PANELES", New Global.System.Data.DataColumn() {Me.tableBI_INFORMES.ID_INFORMEColumn}, New Global.System.Data.DataColumn() {Me.tableBI_PANELES.ID_INFORMEColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_INFORMES_BI_PANELES)
        Me.relationFK_BI_PANELES_BI_CONSULTAS = New Global.System.Data.DataRelation("FK_BI_PANELES_BI_CONSULTAS", New Global.System.Data.DataColumn() {Me.tableBI_PANELES.ID_PANELColumn}, New Global.System.Data.DataColumn() {Me.tableBI_CONSULTAS.ID_PANELColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_PANELES_BI_CONSULTAS)
        Me.relationFK_BI_CONSULTAS_BI_OBJETOS_CONSULTA = New Global.System.Data.DataRelation("FK_BI_CONSULTAS_BI_OBJETOS_CONSULTA", New Global.System.Data.DataColumn() {Me.tableBI_CONSULTAS.ID_CONSULTAColumn}, New Global.System.Data.DataColumn() {Me.tableBI_OBJETOS_CONSULTA.ID_CONSULTAColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_CONSULTAS_BI_OBJETOS_CONSULTA)
        Me.relationFK_BI_OBJETOS_CONSULTA_BI_FORMATOS_CONDICIONALES = New Global.System.Data.DataRelation("FK_BI_OBJETOS_CONSULTA_BI_FORMATOS_CONDICIONALES", New Global.System.Data.DataColumn() {Me.tableBI_OBJETOS_CONSULTA.ID_OBJETO_CONSULTAColumn}, New Global.System.Data.DataColumn() {Me.tableBI_FORMATOS_CONDICIONALES.ID_OBJETO_CONSULTAColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_OBJETOS_CONSULTA_BI_FORMATOS_CONDICIONALES)
        Me.relationFK_BI_OBJETOS_CONSULTA_BI_JERARQUIAS_CONSULTA = New Global.System.Data.DataRelation("FK_BI_OBJETOS_CONSULTA_BI_JERARQUIAS_CONSULTA", New Global.System.Data.DataColumn() {Me.tableBI_OBJETOS_CONSULTA.ID_OBJETO_CONSULTAColumn}, New Global.System.Data.DataColumn() {Me.tableBI_JERARQUIAS_CONSULTA.ID_OBJETO_CONSULTAColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_OBJETOS_CONSULTA_BI_JERARQUIAS_CONSULTA)
        Me.relationFK_BI_FILTROS_CONSULTAS_BI_FILTROS_CONSULTAS = New Global.System.Data.DataRelation("FK_BI_FILTROS_CONSULTAS_BI_FILTROS_CONSULTAS", New Global.System.Data.DataColumn() {Me.tableBI_FILTROS_CONSULTAS.ID_FILTRO_CONSULTAColumn}, New Global.System.Data.DataColumn() {Me.tableBI_FILTROS_CONSULTAS.ID_FILTRO_CONSULTA_PADREColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_FILTROS_CONSULTAS_BI_FILTROS_CONSULTAS)
        Me.relationFK_BI_OBJETOS_BI_FILTROS_CONSULTAS = New Global.System.Data.DataRelation("FK_BI_OBJETOS_BI_FILTROS_CONSULTAS", New Global.System.Data.DataColumn() {Me.tableBI_OBJETOS.ID_OBJETOColumn}, New Global.System.Data.DataColumn() {Me.tableBI_FILTROS_CONSULTAS.ID_OBJETOColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_OBJETOS_BI_FILTROS_CONSULTAS)
        Me.relationFK_BI_CONSULTAS_BI_FILTROS_CONSULTAS = New Global.System.Data.DataRelation("FK_BI_CONSULTAS_BI_FILTROS_CONSULTAS", New Global.System.Data.DataColumn() {Me.tableBI_CONSULTAS.ID_CONSULTAColumn}, New Global.System.Data.DataColumn() {Me.tableBI_FILTROS_CONSULTAS.ID_CONSULTAColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_CONSULTAS_BI_FILTROS_CONSULTAS)
        Me.relationFK_BI_OBJETOS_CONSULTA_BI_FILTROS_CONSULTAS = New Global.System.Data.DataRelation("FK_BI_OBJETOS_CONSULTA_BI_FILTROS_CONSULTAS", New Global.System.Data.DataColumn() {Me.tableBI_OBJETOS_CONSULTA.ID_OBJETO_CONSULTAColumn}, New Global.System.Data.DataColumn() {Me.tableBI_FILTROS_CONSULTAS.ID_OBJETO_CONSULTAColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_OBJETOS_CONSULTA_BI_FILTROS_CONSULTAS)
        Me.relationFK_BI_CONSULTAS_BI_ORDENACIONES_CONSULTA = New Global.System.Data.DataRelation("FK_BI_CONSULTAS_BI_ORDENACIONES_CONSULTA", New Global.System.Data.DataColumn() {Me.tableBI_CONSULTAS.ID_CONSULTAColumn}, New Global.System.Data.DataColumn() {Me.tableBI_ORDENACIONES_CONSULTA.ID_CONSULTAColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_CONSULTAS_BI_ORDENACIONES_CONSULTA)
        Me.relationFK_BI_PANELES_BI_SERIES = New Global.System.Data.DataRelation("FK_BI_PANELES_BI_SERIES", New Global.System.Data.DataColumn() {Me.tableBI_PANELES.ID_PANELColumn}, New Global.System.Data.DataColumn() {Me.tableBI_SERIES.ID_PANELColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_PANELES_BI_SERIES)
        Me.relationFK_BI_PANELES_BI_ACCIONES_PANEL = New Global.System.Data.DataRelation("FK_BI_PANELES_BI_ACCIONES_PANEL", New Global.System.Data.DataColumn() {Me.tableBI_PANELES.ID_PANELColumn}, New Global.System.Data.DataColumn() {Me.tableBI_ACCIONES_PANEL.ID_PANELColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_PANELES_BI_ACCIONES_PANEL)
        Me.relationFK_BI_ACCIONES_PANEL_BI_PARAMETROS_ACCION_PANEL = New Global.System.Data.DataRelation("FK_BI_ACCIONES_PANEL_BI_PARAMETROS_ACCION_PANEL", New Global.System.Data.DataColumn() {Me.tableBI_ACCIONES_PANEL.ID_ACCION_PANELColumn}, New Global.System.Data.DataColumn() {Me.tableBI_PARAMETROS_ACCION_PANEL.ID_ACCION_PANELColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_ACCIONES_PANEL_BI_PARAMETROS_ACCION_PANEL)
        Me.relationFK_BI_INFORMES_BI_DEPENDENCIAS = New Global.System.Data.DataRelation("FK_BI_INFORMES_BI_DEPENDENCIAS", New Global.System.Data.DataColumn() {Me.tableBI_INFORMES.ID_INFORMEColumn}, New Global.System.Data.DataColumn() {Me.tableBI_DEPENDENCIAS.ID_INFORMEColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_INFORMES_BI_DEPENDENCIAS)
        Me.relationFK_BI_DEPENDENCIAS_BI_EXCEPCIONES_DEPENDENCIA = New Global.System.Data.DataRelation("FK_BI_DEPENDENCIAS_BI_EXCEPCIONES_DEPENDENCIA", New Global.System.Data.DataColumn() {Me.tableBI_DEPENDENCIAS.ID_DEPENDENCIAColumn}, New Global.System.Data.DataColumn() {Me.tableBI_EXCEPCIONES_DEPENDENCIA.ID_DEPENDENCIAColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_DEPENDENCIAS_BI_EXCEPCIONES_DEPENDENCIA)
        Me.relationFK_BI_CATALOGOS_BI_PERMISOS = New Global.System.Data.DataRelation("FK_BI_CATALOGOS_BI_PERMISOS", New Global.System.Data.DataColumn() {Me.tableBI_CATALOGOS.ID_CATALOGOColumn}, New Global.System.Data.DataColumn() {Me.tableBI_PERMISOS.ID_CATALOGOColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_CATALOGOS_BI_PERMISOS)
        Me.relationFK_BI_OBJETOS_BI_PERMISOS = New Global.System.Data.DataRelation("FK_BI_OBJETOS_BI_PERMISOS", New Global.System.Data.DataColumn() {Me.tableBI_OBJETOS.ID_OBJETOColumn}, New Global.System.Data.DataColumn() {Me.tableBI_PERMISOS.ID_OBJETOColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_OBJETOS_BI_PERMISOS)
        Me.relationFK_BI_APLICACIONES_BI_PERMISOS = New Global.System.Data.DataRelation("FK_BI_APLICACIONES_BI_PERMISOS", New Global.System.Data.DataColumn() {Me.tableBI_APLICACIONES.ID_APLICACIONColumn}, New Global.System.Data.DataColumn() {Me.tableBI_PERMISOS.ID_APLICACIONColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_APLICACIONES_BI_PERMISOS)
        Me.relationFK_BI_INFORMES_BI_PERMISOS = New Global.System.Data.DataRelation("FK_BI_INFORMES_BI_PERMISOS", New Global.System.Data.DataColumn() {Me.tableBI_INFORMES.ID_INFORMEColumn}, New Global.System.Data.DataColumn() {Me.tableBI_PERMISOS.ID_INFORMEColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_INFORMES_BI_PERMISOS)
        Me.relationFK_BI_APLICACIONES_BI_COMPLEMENTOS = New Global.System.Data.DataRelation("FK_BI_APLICACIONES_BI_COMPLEMENTOS", New Global.System.Data.DataColumn() {Me.tableBI_APLICACIONES.ID_APLICACIONColumn}, New Global.System.Data.DataColumn() {Me.tableBI_COMPLEMENTOS.ID_APLICACIONColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_APLICACIONES_BI_COMPLEMENTOS)
        Me.relationFK_BI_REPOSITORIOS_BI_CATALOGOS = New Global.System.Data.DataRelation("FK_BI_REPOSITORIOS_BI_CATALOGOS", New Global.System.Data.DataColumn() {Me.tableBI_REPOSITORIOS.ID_REPOSITORIOColumn}, New Global.System.Data.DataColumn() {Me.tableBI_CATALOGOS.ID_REPOSITORIOColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_REPOSITORIOS_BI_CATALOGOS)
        Me.relationFK_BI_APLICACIONES_BI_CATALOGOS = New Global.System.Data.DataRelation("FK_BI_APLICACIONES_BI_CATALOGOS", New Global.System.Data.DataColumn() {Me.tableBI_APLICACIONES.ID_APLICACIONColumn}, New Global.System.Data.DataColumn() {Me.tableBI_CATALOGOS.ID_APLICACIONColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_APLICACIONES_BI_CATALOGOS)
        Me.relationFK_BI_CATALOGOS_BI_HOJAS = New Global.System.Data.DataRelation("FK_BI_CATALOGOS_BI_HOJAS", New Global.System.Data.DataColumn() {Me.tableBI_CATALOGOS.ID_CATALOGOColumn}, New Global.System.Data.DataColumn() {Me.tableBI_HOJAS.ID_CATALOGOColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_CATALOGOS_BI_HOJAS)
        Me.relationFK_BI_HOJAS_BI_TABLAS_EN_HOJAS = New Global.System.Data.DataRelation("FK_BI_HOJAS_BI_TABLAS_EN_HOJAS", New Global.System.Data.DataColumn() {Me.tableBI_HOJAS.ID_HOJAColumn}, New Global.System.Data.DataColumn() {Me.tableBI_TABLAS_EN_HOJAS.ID_HOJAColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_HOJAS_BI_TABLAS_EN_HOJAS)
        Me.relationFK_BI_OBJETOS_BI_OBJETOS = New Global.System.Data.DataRelation("FK_BI_OBJETOS_BI_OBJETOS", New Global.System.Data.DataColumn() {Me.tableBI_OBJETOS.ID_OBJETOColumn}, New Global.System.Data.DataColumn() {Me.tableBI_OBJETOS.ID_OBJETO_PADREColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_OBJETOS_BI_OBJETOS)
        Me.relationFK_BI_CATALOGOS_BI_OBJETOS = New Global.System.Data.DataRelation("FK_BI_CATALOGOS_BI_OBJETOS", New Global.System.Data.DataColumn() {Me.tableBI_CATALOGOS.ID_CATALOGOColumn}, New Global.System.Data.DataColumn() {Me.tableBI_OBJETOS.ID_CATALOGOColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_CATALOGOS_BI_OBJETOS)
        Me.relationFK_BI_CATALOGOS_BI_RELACIONES = New Global.System.Data.DataRelation("FK_BI_CATALOGOS_BI_RELACIONES", New Global.System.Data.DataColumn() {Me.tableBI_CATALOGOS.ID_CATALOGOColumn}, New Global.System.Data.DataColumn() {Me.tableBI_RELACIONES.ID_CATALOGOColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_CATALOGOS_BI_RELACIONES)
        Me.relationFK_BI_RELACIONES_BI_CAMPOS_EN_RELACIONES = New Global.System.Data.DataRelation("FK_BI_RELACIONES_BI_CAMPOS_EN_RELACIONES", New Global.System.Data.DataColumn() {Me.tableBI_RELACIONES.ID_RELACIONColumn}, New Global.System.Data.DataColumn() {Me.tableBI_CAMPOS_EN_RELACIONES.ID_RELACIONColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_RELACIONES_BI_CAMPOS_EN_RELACIONES)
        Me.relationFK_BI_CATALOGOS_BI_TABLAS = New Global.System.Data.DataRelation("FK_BI_CATALOGOS_BI_TABLAS", New Global.System.Data.DataColumn() {Me.tableBI_CATALOGOS.ID_CATALOGOColumn}, New Global.System.Data.DataColumn() {Me.tableBI_TABLAS.ID_CATALOGOColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_CATALOGOS_BI_TABLAS)
        Me.relationFK_BI_TABLAS_BI_CAMPOS = New Global.System.Data.DataRelation("FK_BI_TABLAS_BI_CAMPOS", New Global.System.Data.DataColumn() {Me.tableBI_TABLAS.ID_TABLAColumn}, New Global.System.Data.DataColumn() {Me.tableBI_CAMPOS.ID_TABLAColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_TABLAS_BI_CAMPOS)
        Me.relationFK_BI_CATALOGOS_BI_PARAMETROS_CATALOGO = New Global.System.Data.DataRelation("FK_BI_CATALOGOS_BI_PARAMETROS_CATALOGO", New Global.System.Data.DataColumn() {Me.tableBI_CATALOGOS.ID_CATALOGOColumn}, New Global.System.Data.DataColumn() {Me.tableBI_PARAMETROS_CATALOGO.ID_CATALOGOColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_CATALOGOS_BI_PARAMETROS_CATALOGO)
        Me.relationFK_BI_ACCIONES_BI_ACCIONES = New Global.System.Data.DataRelation("FK_BI_ACCIONES_BI_ACCIONES", New Global.System.Data.DataColumn() {Me.tableBI_ACCIONES.ID_ACCIONColumn}, New Global.System.Data.DataColumn() {Me.tableBI_ACCIONES.ID_ACCION_PADREColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_ACCIONES_BI_ACCIONES)
        Me.relationFK_BI_CATALOGOS_BI_ACCIONES = New Global.System.Data.DataRelation("FK_BI_CATALOGOS_BI_ACCIONES", New Global.System.Data.DataColumn() {Me.tableBI_CATALOGOS.ID_CATALOGOColumn}, New Global.System.Data.DataColumn() {Me.tableBI_ACCIONES.ID_CATALOGOColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_CATALOGOS_BI_ACCIONES)
        Me.relationFK_BI_ACCIONES_BI_PARAMETROS = New Global.System.Data.DataRelation("FK_BI_ACCIONES_BI_PARAMETROS", New Global.System.Data.DataColumn() {Me.tableBI_ACCIONES.ID_ACCIONColumn}, New Global.System.Data.DataColumn() {Me.tableBI_PARAMETROS.ID_ACCIONColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_ACCIONES_BI_PARAMETROS)
        Me.relationFK_BI_CATALOGOS_BI_LIBRERIAS = New Global.System.Data.DataRelation("FK_BI_CATALOGOS_BI_LIBRERIAS", New Global.System.Data.DataColumn() {Me.tableBI_CATALOGOS.ID_CATALOGOColumn}, New Global.System.Data.DataColumn() {Me.tableBI_LIBRERIAS.ID_CATALOGOColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_CATALOGOS_BI_LIBRERIAS)
        Me.relationFK_BI_LOG_SESIONES_BI_LOG_CONSULTAS = New Global.System.Data.DataRelation("FK_BI_LOG_SESIONES_BI_LOG_CONSULTAS", New Global.System.Data.DataColumn() {Me.tableBI_LOG_SESIONES.ID_LOG_SESIONColumn}, New Global.System.Data.DataColumn() {Me.tableBI_LOG_CONSULTAS.ID_LOG_SESIONColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_LOG_SESIONES_BI_LOG_CONSULTAS)
        Me.relationFK_BI_LOG_SESIONES_BI_LOG_DESCARGAS = New Global.System.Data.DataRelation("FK_BI_LOG_SESIONES_BI_LOG_DESCARGAS", New Global.System.Data.DataColumn() {Me.tableBI_LOG_SESIONES.ID_LOG_SESIONColumn}, New Global.System.Data.DataColumn() {Me.tableBI_LOG_DESCARGAS.ID_LOG_SESIONColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_LOG_SESIONES_BI_LOG_DESCARGAS)
        Me.relationFK_BI_LOG_SESIONES_BI_LOG_ACCIONES = New Global.System.Data.DataRelation("FK_BI_LOG_SESIONES_BI_LOG_ACCIONES", New Global.System.Data.DataColumn() {Me.tableBI_LOG_SESIONES.ID_LOG_SESIONColumn}, New Global.System.Data.DataColumn() {Me.tableBI_LOG_ACCIONES.ID_LOG_SESIONColumn}, false)
        Me.Relations.Add(Me.relationFK_BI_LOG_SESIONES_BI_LOG_ACCIONES)
    End Sub
    
End Class
