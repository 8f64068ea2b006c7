Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsBingo"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    Private tableBI_REPOSITORIOS As BI_REPOSITORIOSDataTable
    
    Private tableBI_USUARIOS As BI_USUARIOSDataTable
    
    Private tableBI_PLANIFICACIONES As BI_PLANIFICACIONESDataTable
    
    Private tableBI_TECNOLOGIAS As BI_TECNOLOGIASDataTable
    
    Private tableBI_SERVIDORES As BI_SERVIDORESDataTable
    
    Private tableBI_TIPOS_DATO As BI_TIPOS_DATODataTable
    
    Private tableBI_PLANTILLAS As BI_PLANTILLASDataTable
    
    Private tableBI_PROPIEDADES As BI_PROPIEDADESDataTable
    
    Private tableBI_APLICACIONES As BI_APLICACIONESDataTable
    
    Private tableBI_INFORMES As BI_INFORMESDataTable
    
    Private tableBI_PANELES As BI_PANELESDataTable
    
    Private tableBI_CONSULTAS As BI_CONSULTASDataTable
    
    Private tableBI_OBJETOS_CONSULTA As BI_OBJETOS_CONSULTADataTable
    
    Private tableBI_FORMATOS_CONDICIONALES As BI_FORMATOS_CONDICIONALESDataTable
    
    Private tableBI_JERARQUIAS_CONSULTA As BI_JERARQUIAS_CONSULTADataTable
    
    Private tableBI_FILTROS_CONSULTAS As BI_FILTROS_CONSULTASDataTable
    
    Private tableBI_ORDENACIONES_CONSULTA As BI_ORDENACIONES_CONSULTADataTable
    
    Private tableBI_SERIES As BI_SERIESDataTable
    
    Private tableBI_ACCIONES_PANEL As BI_ACCIONES_PANELDataTable
    
    Private tableBI_PARAMETROS_ACCION_PANEL As BI_PARAMETROS_ACCION_PANELDataTable
    
    Private tableBI_DEPENDENCIAS As BI_DEPENDENCIASDataTable
    
    Private tableBI_EXCEPCIONES_DEPENDENCIA As BI_EXCEPCIONES_DEPENDENCIADataTable
    
    Private tableBI_PERMISOS As BI_PERMISOSDataTable
    
    Private tableBI_COMPLEMENTOS As BI_COMPLEMENTOSDataTable
    
    Private tableBI_CATALOGOS As BI_CATALOGOSDataTable
    
    Private tableBI_HOJAS As BI_HOJASDataTable
    
    Private tableBI_TABLAS_EN_HOJAS As BI_TABLAS_EN_HOJASDataTable
    
    Private tableBI_OBJETOS As BI_OBJETOSDataTable
    
    Private tableBI_RELACIONES As BI_RELACIONESDataTable
    
    Private tableBI_CAMPOS_EN_RELACIONES As BI_CAMPOS_EN_RELACIONESDataTable
    
    Private tableBI_TABLAS As BI_TABLASDataTable
    
    Private tableBI_CAMPOS As BI_CAMPOSDataTable
    
    Private tableBI_PARAMETROS_CATALOGO As BI_PARAMETROS_CATALOGODataTable
    
    Private tableBI_ACCIONES As BI_ACCIONESDataTable
    
    Private tableBI_PARAMETROS As BI_PARAMETROSDataTable
    
    Private tableBI_LIBRERIAS As BI_LIBRERIASDataTable
    
    Private tableBI_GUIDS As BI_GUIDSDataTable
    
    Private tableBI_ID As BI_IDDataTable
    
    Private tableBI_LOG_SESIONES As BI_LOG_SESIONESDataTable
    
    Private tableBI_LOG_CONSULTAS As BI_LOG_CONSULTASDataTable
    
    Private tableBI_LOG_DESCARGAS As BI_LOG_DESCARGASDataTable
    
    Private tableBI_LOG_ACCIONES As BI_LOG_ACCIONESDataTable
    
    Private relationFK_BI_USUARIOS_BI_USUARIOS As Global.System.Data.DataRelation
    
    Private relationFK_BI_REPOSITORIOS_BI_USUARIOS As Global.System.Data.DataRelation
    
    Private relationFK_BI_USUARIOS_BI_PLANIFICACIONES As Global.System.Data.DataRelation
    
    Private relationFK_BI_REPOSITORIOS_BI_TECNOLOGIAS As Global.System.Data.DataRelation
    
    Private relationFK_BI_TECNOLOGIAS_BI_SERVIDORES As Global.System.Data.DataRelation
    
    Private relationFK_BI_TECNOLOGIAS_BI_TIPOS_DATO As Global.System.Data.DataRelation
    
    Private relationFK_BI_PLANTILLAS_BI_PLANTILLAS As Global.System.Data.DataRelation
    
    Private relationFK_BI_APLICACIONES_BI_PLANTILLAS As Global.System.Data.DataRelation
    
    Private relationFK_BI_REPOSITORIOS_BI_PLANTILLAS As Global.System.Data.DataRelation
    
    Private relationFK_BI_PANELES_BI_PROPIEDADES As Global.System.Data.DataRelation
    
    Private relationFK_BI_PLANTILLAS_BI_PROPIEDADES As Global.System.Data.DataRelation
    
    Private relationFK_BI_REPOSITORIOS_BI_APLICACIONES As Global.System.Data.DataRelation
    
    Private relationFK_BI_INFORMES_BI_INFORMES As Global.System.Data.DataRelation
    
    Private relationFK_BI_APLICACIONES_BI_INFORMES As Global.System.Data.DataRelation
    
    Private relationFK_BI_PANELES_BI_PANELES As Global.System.Data.DataRelation
    
    Private relationFK_BI_INFORMES_BI_PANELES As Global.System.Data.DataRelation
    
    Private relationFK_BI_PANELES_BI_CONSULTAS As Global.System.Data.DataRelation
    
    Private relationFK_BI_CONSULTAS_BI_OBJETOS_CONSULTA As Global.System.Data.DataRelation
    
    Private relationFK_BI_OBJETOS_CONSULTA_BI_FORMATOS_CONDICIONALES As Global.System.Data.DataRelation
    
    Private relationFK_BI_OBJETOS_CONSULTA_BI_JERARQUIAS_CONSULTA As Global.System.Data.DataRelation
    
    Private relationFK_BI_FILTROS_CONSULTAS_BI_FILTROS_CONSULTAS As Global.System.Data.DataRelation
    
    Private relationFK_BI_OBJETOS_BI_FILTROS_CONSULTAS As Global.System.Data.DataRelation
    
    Private relationFK_BI_CONSULTAS_BI_FILTROS_CONSULTAS As Global.System.Data.DataRelation
    
    Private relationFK_BI_OBJETOS_CONSULTA_BI_FILTROS_CONSULTAS As Global.System.Data.DataRelation
    
    Private relationFK_BI_CONSULTAS_BI_ORDENACIONES_CONSULTA As Global.System.Data.DataRelation
    
    Private relationFK_BI_PANELES_BI_SERIES As Global.System.Data.DataRelation
    
    Private relationFK_BI_PANELES_BI_ACCIONES_PANEL As Global.System.Data.DataRelation
    
    Private relationFK_BI_ACCIONES_PANEL_BI_PARAMETROS_ACCION_PANEL As Global.System.Data.DataRelation
    
    Private relationFK_BI_INFORMES_BI_DEPENDENCIAS As Global.System.Data.DataRelation
    
    Private relationFK_BI_DEPENDENCIAS_BI_EXCEPCIONES_DEPENDENCIA As Global.System.Data.DataRelation
    
    Private relationFK_BI_CATALOGOS_BI_PERMISOS As Global.System.Data.DataRelation
    
    Private relationFK_BI_OBJETOS_BI_PERMISOS As Global.System.Data.DataRelation
    
    Private relationFK_BI_APLICACIONES_BI_PERMISOS As Global.System.Data.DataRelation
    
    Private relationFK_BI_INFORMES_BI_PERMISOS As Global.System.Data.DataRelation
    
    Private relationFK_BI_APLICACIONES_BI_COMPLEMENTOS As Global.System.Data.DataRelation
    
    Private relationFK_BI_REPOSITORIOS_BI_CATALOGOS As Global.System.Data.DataRelation
    
    Private relationFK_BI_APLICACIONES_BI_CATALOGOS As Global.System.Data.DataRelation
    
    Private relationFK_BI_CATALOGOS_BI_HOJAS As Global.System.Data.DataRelation
    
    Private relationFK_BI_HOJAS_BI_TABLAS_EN_HOJAS As Global.System.Data.DataRelation
    
    Private relationFK_BI_OBJETOS_BI_OBJETOS As Global.System.Data.DataRelation
    
    Private relationFK_BI_CATALOGOS_BI_OBJETOS As Global.System.Data.DataRelation
    
    Private relationFK_BI_CATALOGOS_BI_RELACIONES As Global.System.Data.DataRelation
    
    Private relationFK_BI_RELACIONES_BI_CAMPOS_EN_RELACIONES As Global.System.Data.DataRelation
    
    Private relationFK_BI_CATALOGOS_BI_TABLAS As Global.System.Data.DataRelation
    
    Private relationFK_BI_TABLAS_BI_CAMPOS As Global.System.Data.DataRelation
    
    Private relationFK_BI_CATALOGOS_BI_PARAMETROS_CATALOGO As Global.System.Data.DataRelation
    
    Private relationFK_BI_ACCIONES_BI_ACCIONES As Global.System.Data.DataRelation
    
    Private relationFK_BI_CATALOGOS_BI_ACCIONES As Global.System.Data.DataRelation
    
    Private relationFK_BI_ACCIONES_BI_PARAMETROS As Global.System.Data.DataRelation
    
    Private relationFK_BI_CATALOGOS_BI_LIBRERIAS As Global.System.Data.DataRelation
    
    Private relationFK_BI_LOG_SESIONES_BI_LOG_CONSULTAS As Global.System.Data.DataRelation
    
    Private relationFK_BI_LOG_SESIONES_BI_LOG_DESCARGAS As Global.System.Data.DataRelation
    
    Private relationFK_BI_LOG_SESIONES_BI_LOG_ACCIONES As Global.System.Data.DataRelation
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("BI_REPOSITORIOS")) Is Nothing) Then
                MyBase.Tables.Add(New BI_REPOSITORIOSDataTable(ds.Tables("BI_REPOSITORIOS")))
            End If
            If (Not (ds.Tables("BI_USUARIOS")) Is Nothing) Then
                MyBase.Tables.Add(New BI_USUARIOSDataTable(ds.Tables("BI_USUARIOS")))
            End If
            If (Not (ds.Tables("BI_PLANIFICACIONES")) Is Nothing) Then
                MyBase.Tables.Add(New BI_PLANIFICACIONESDataTable(ds.Tables("BI_PLANIFICACIONES")))
            End If
            If (Not (ds.Tables("BI_TECNOLOGIAS")) Is Nothing) Then
                MyBase.Tables.Add(New BI_TECNOLOGIASDataTable(ds.Tables("BI_TECNOLOGIAS")))
            End If
            If (Not (ds.Tables("BI_SERVIDORES")) Is Nothing) Then
                MyBase.Tables.Add(New BI_SERVIDORESDataTable(ds.Tables("BI_SERVIDORES")))
            End If
            If (Not (ds.Tables("BI_TIPOS_DATO")) Is Nothing) Then
                MyBase.Tables.Add(New BI_TIPOS_DATODataTable(ds.Tables("BI_TIPOS_DATO")))
            End If
            If (Not (ds.Tables("BI_PLANTILLAS")) Is Nothing) Then
                MyBase.Tables.Add(New BI_PLANTILLASDataTable(ds.Tables("BI_PLANTILLAS")))
            End If
            If (Not (ds.Tables("BI_PROPIEDADES")) Is Nothing) Then
                MyBase.Tables.Add(New BI_PROPIEDADESDataTable(ds.Tables("BI_PROPIEDADES")))
            End If
            If (Not (ds.Tables("BI_APLICACIONES")) Is Nothing) Then
                MyBase.Tables.Add(New BI_APLICACIONESDataTable(ds.Tables("BI_APLICACIONES")))
            End If
            If (Not (ds.Tables("BI_INFORMES")) Is Nothing) Then
                MyBase.Tables.Add(New BI_INFORMESDataTable(ds.Tables("BI_INFORMES")))
            End If
            If (Not (ds.Tables("BI_PANELES")) Is Nothing) Then
                MyBase.Tables.Add(New BI_PANELESDataTable(ds.Tables("BI_PANELES")))
            End If
            If (Not (ds.Tables("BI_CONSULTAS")) Is Nothing) Then
                MyBase.Tables.Add(New BI_CONSULTASDataTable(ds.Tables("BI_CONSULTAS")))
            End If
            If (Not (ds.Tables("BI_OBJETOS_CONSULTA")) Is Nothing) Then
                MyBase.Tables.Add(New BI_OBJETOS_CONSULTADataTable(ds.Tables("BI_OBJETOS_CONSULTA")))
            End If
            If (Not (ds.Tables("BI_FORMATOS_CONDICIONALES")) Is Nothing) Then
                MyBase.Tables.Add(New BI_FORMATOS_CONDICIONALESDataTable(ds.Tables("BI_FORMATOS_CONDICIONALES")))
            End If
            If (Not (ds.Tables("BI_JERARQUIAS_CONSULTA")) Is Nothing) Then
                MyBase.Tables.Add(New BI_JERARQUIAS_CONSULTADataTable(ds.Tables("BI_JERARQUIAS_CONSULTA")))
            End If
            If (Not (ds.Tables("BI_FILTROS_CONSULTAS")) Is Nothing) Then
                MyBase.Tables.Add(New BI_FILTROS_CONSULTASDataTable(ds.Tables("BI_FILTROS_CONSULTAS")))
            End If
            If (Not (ds.Tables("BI_ORDENACIONES_CONSULTA")) Is Nothing) Then
                MyBase.Tables.Add(New BI_ORDENACIONES_CONSULTADataTable(ds.Tables("BI_ORDENACIONES_CONSULTA")))
            End If
            If (Not (ds.Tables("BI_SERIES")) Is Nothing) Then
                MyBase.Tables.Add(New BI_SERIESDataTable(ds.Tables("BI_SERIES")))
            End If
            If (Not (ds.Tables("BI_ACCIONES_PANEL")) Is Nothing) Then
                MyBase.Tables.Add(New BI_ACCIONES_PANELDataTable(ds.Tables("BI_ACCIONES_PANEL")))
            End If
            If (Not (ds.Tables("BI_PARAMETROS_ACCION_PANEL")) Is Nothing) Then
                MyBase.Tables.Add(New BI_PARAMETROS_ACCION_PANELDataTable(ds.Tables("BI_PARAMETROS_ACCION_PANEL")))
            End If
            If (Not (ds.Tables("BI_DEPENDENCIAS")) Is Nothing) Then
                MyBase.Tables.Add(New BI_DEPENDENCIASDataTable(ds.Tables("BI_DEPENDENCIAS")))
            End If
            If (Not (ds.Tables("BI_EXCEPCIONES_DEPENDENCIA")) Is Nothing) Then
                MyBase.Tables.Add(New BI_EXCEPCIONES_DEPENDENCIADataTable(ds.Tables("BI_EXCEPCIONES_DEPENDENCIA")))
            End If
            If (Not (ds.Tables("BI_PERMISOS")) Is Nothing) Then
                MyBase.Tables.Add(New BI_PERMISOSDataTable(ds.Tables("BI_PERMISOS")))
            End If
            If (Not (ds.Tables("BI_COMPLEMENTOS")) Is Nothing) Then
                MyBase.Tables.Add(New BI_COMPLEMENTOSDataTable(ds.Tables("BI_COMPLEMENTOS")))
            End If
            If (Not (ds.Tables("BI_CATALOGOS")) Is Nothing) Then
                MyBase.Tables.Add(New BI_CATALOGOSDataTable(ds.Tables("BI_CATALOGOS")))
            End If
            If (Not (ds.Tables("BI_HOJAS")) Is Nothing) Then
                MyBase.Tables.Add(New BI_HOJASDataTable(ds.Tables("BI_HOJAS")))
            End If
            If (Not (ds.Tables("BI_TABLAS_EN_HOJAS")) Is Nothing) Then
                MyBase.Tables.Add(New BI_TABLAS_EN_HOJASDataTable(ds.Tables("BI_TABLAS_EN_HOJAS")))
            End If
            If (Not (ds.Tables("BI_OBJETOS")) Is Nothing) Then
                MyBase.Tables.Add(New BI_OBJETOSDataTable(ds.Tables("BI_OBJETOS")))
            End If
            If (Not (ds.Tables("BI_RELACIONES")) Is Nothing) Then
                MyBase.Tables.Add(New BI_RELACIONESDataTable(ds.Tables("BI_RELACIONES")))
            End If
            If (Not (ds.Tables("BI_CAMPOS_EN_RELACIONES")) Is Nothing) Then
                MyBase.Tables.Add(New BI_CAMPOS_EN_RELACIONESDataTable(ds.Tables("BI_CAMPOS_EN_RELACIONES")))
            End If
            If (Not (ds.Tables("BI_TABLAS")) Is Nothing) Then
                MyBase.Tables.Add(New BI_TABLASDataTable(ds.Tables("BI_TABLAS")))
            End If
            If (Not (ds.Tables("BI_CAMPOS")) Is Nothing) Then
                MyBase.Tables.Add(New BI_CAMPOSDataTable(ds.Tables("BI_CAMPOS")))
            End If
            If (Not (ds.Tables("BI_PARAMETROS_CATALOGO")) Is Nothing) Then
                MyBase.Tables.Add(New BI_PARAMETROS_CATALOGODataTable(ds.Tables("BI_PARAMETROS_CATALOGO")))
            End If
            If (Not (ds.Tables("BI_ACCIONES")) Is Nothing) Then
                MyBase.Tables.Add(New BI_ACCIONESDataTable(ds.Tables("BI_ACCIONES")))
            End If
            If (Not (ds.Tables("BI_PARAMETROS")) Is Nothing) Then
                MyBase.Tables.Add(New BI_PARAMETROSDataTable(ds.Tables("BI_PARAMETROS")))
            End If
            If (Not (ds.Tables("BI_LIBRERIAS")) Is Nothing) Then
                MyBase.Tables.Add(New BI_LIBRERIASDataTable(ds.Tables("BI_LIBRERIAS")))
            End If
            If (Not (ds.Tables("BI_GUIDS")) Is Nothing) Then
                MyBase.Tables.Add(New BI_GUIDSDataTable(ds.Tables("BI_GUIDS")))
            End If
            If (Not (ds.Tables("BI_ID")) Is Nothing) Then
                MyBase.Tables.Add(New BI_IDDataTable(ds.Tables("BI_ID")))
            End If
            If (Not (ds.Tables("BI_LOG_SESIONES")) Is Nothing) Then
                MyBase.Tables.Add(New BI_LOG_SESIONESDataTable(ds.Tables("BI_LOG_SESIONES")))
            End If
            If (Not (ds.Tables("BI_LOG_CONSULTAS")) Is Nothing) Then
                MyBase.Tables.Add(New BI_LOG_CONSULTASDataTable(ds.Tables("BI_LOG_CONSULTAS")))
            End If
            If (Not (ds.Tables("BI_LOG_DESCARGAS")) Is Nothing) Then
                MyBase.Tables.Add(New BI_LOG_DESCARGASDataTable(ds.Tables("BI_LOG_DESCARGAS")))
            End If
            If (Not (ds.Tables("BI_LOG_ACCIONES")) Is Nothing) Then
                MyBase.Tables.Add(New BI_LOG_ACCIONESDataTable(ds.Tables("BI_LOG_ACCIONES")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BI_REPOSITORIOS() As BI_REPOSITORIOSDataTable
        Get
            Return Me.tableBI_REPOSITORIOS
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BI_USUARIOS() As BI_USUARIOSDataTable
        Get
            Return Me.tableBI_USUARIOS
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BI_PLANIFICACIONES() As BI_PLANIFICACIONESDataTable
        Get
            Return Me.tableBI_PLANIFICACIONES
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BI_TECNOLOGIAS() As BI_TECNOLOGIASDataTable
        Get
            Return Me.tableBI_TECNOLOGIAS
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BI_SERVIDORES() As BI_SERVIDORESDataTable
        Get
            Return Me.tableBI_SERVIDORES
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BI_TIPOS_DATO() As BI_TIPOS_DATODataTable
        Get
            Return Me.tableBI_TIPOS_DATO
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BI_PLANTILLAS() As BI_PLANTILLASDataTable
        Get
            Return Me.tableBI_PLANTILLAS
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BI_PROPIEDADES() As BI_PROPIEDADESDataTable
        Get
            Return Me.tableBI_PROPIEDADES
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BI_APLICACIONES() As BI_APLICACIONESDataTable
        Get
            Return Me.tableBI_APLICACIONES
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BI_INFORMES() As BI_INFORMESDataTable
        Get
            Return Me.tableBI_INFORMES
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BI_PANELES() As BI_PANELESDataTable
        Get
            Return Me.tableBI_PANELES
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BI_CONSULTAS() As BI_CONSULTASDataTable
        Get
            Return Me.tableBI_CONSULTAS
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BI_OBJETOS_CONSULTA() As BI_OBJETOS_CONSULTADataTable
        Get
            Return Me.tableBI_OBJETOS_CONSULTA
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BI_FORMATOS_CONDICIONALES() As BI_FORMATOS_CONDICIONALESDataTable
        Get
            Return Me.tableBI_FORMATOS_CONDICIONALES
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BI_JERARQUIAS_CONSULTA() As BI_JERARQUIAS_CONSULTADataTable
        Get
            Return Me.tableBI_JERARQUIAS_CONSULTA
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BI_FILTROS_CONSULTAS() As BI_FILTROS_CONSULTASDataTable
        Get
            Return Me.tableBI_FILTROS_CONSULTAS
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BI_ORDENACIONES_CONSULTA() As BI_ORDENACIONES_CONSULTADataTable
        Get
            Return Me.tableBI_ORDENACIONES_CONSULTA
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BI_SERIES() As BI_SERIESDataTable
        Get
            Return Me.tableBI_SERIES
        End Get
    End Property
    
End Class
