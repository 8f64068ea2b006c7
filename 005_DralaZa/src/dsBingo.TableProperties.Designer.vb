Option Strict Off
Option Explicit On

Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BI_ACCIONES_PANEL() As BI_ACCIONES_PANELDataTable
        Get
            Return Me.tableBI_ACCIONES_PANEL
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BI_PARAMETROS_ACCION_PANEL() As BI_PARAMETROS_ACCION_PANELDataTable
        Get
            Return Me.tableBI_PARAMETROS_ACCION_PANEL
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BI_DEPENDENCIAS() As BI_DEPENDENCIASDataTable
        Get
            Return Me.tableBI_DEPENDENCIAS
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BI_EXCEPCIONES_DEPENDENCIA() As BI_EXCEPCIONES_DEPENDENCIADataTable
        Get
            Return Me.tableBI_EXCEPCIONES_DEPENDENCIA
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BI_PERMISOS() As BI_PERMISOSDataTable
        Get
            Return Me.tableBI_PERMISOS
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BI_COMPLEMENTOS() As BI_COMPLEMENTOSDataTable
        Get
            Return Me.tableBI_COMPLEMENTOS
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BI_CATALOGOS() As BI_CATALOGOSDataTable
        Get
            Return Me.tableBI_CATALOGOS
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BI_HOJAS() As BI_HOJASDataTable
        Get
            Return Me.tableBI_HOJAS
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BI_TABLAS_EN_HOJAS() As BI_TABLAS_EN_HOJASDataTable
        Get
            Return Me.tableBI_TABLAS_EN_HOJAS
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BI_OBJETOS() As BI_OBJETOSDataTable
        Get
            Return Me.tableBI_OBJETOS
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BI_RELACIONES() As BI_RELACIONESDataTable
        Get
            Return Me.tableBI_RELACIONES
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BI_CAMPOS_EN_RELACIONES() As BI_CAMPOS_EN_RELACIONESDataTable
        Get
            Return Me.tableBI_CAMPOS_EN_RELACIONES
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BI_TABLAS() As BI_TABLASDataTable
        Get
            Return Me.tableBI_TABLAS
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BI_CAMPOS() As BI_CAMPOSDataTable
        Get
            Return Me.tableBI_CAMPOS
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BI_PARAMETROS_CATALOGO() As BI_PARAMETROS_CATALOGODataTable
        Get
            Return Me.tableBI_PARAMETROS_CATALOGO
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BI_ACCIONES() As BI_ACCIONESDataTable
        Get
            Return Me.tableBI_ACCIONES
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BI_PARAMETROS() As BI_PARAMETROSDataTable
        Get
            Return Me.tableBI_PARAMETROS
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BI_LIBRERIAS() As BI_LIBRERIASDataTable
        Get
            Return Me.tableBI_LIBRERIAS
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BI_GUIDS() As BI_GUIDSDataTable
        Get
            Return Me.tableBI_GUIDS
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BI_ID() As BI_IDDataTable
        Get
            Return Me.tableBI_ID
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BI_LOG_SESIONES() As BI_LOG_SESIONESDataTable
        Get
            Return Me.tableBI_LOG_SESIONES
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BI_LOG_CONSULTAS() As BI_LOG_CONSULTASDataTable
        Get
            Return Me.tableBI_LOG_CONSULTAS
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BI_LOG_DESCARGAS() As BI_LOG_DESCARGASDataTable
        Get
            Return Me.tableBI_LOG_DESCARGAS
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BI_LOG_ACCIONES() As BI_LOG_ACCIONESDataTable
        Get
            Return Me.tableBI_LOG_ACCIONES
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsBingo = CType(MyBase.Clone,dsBingo)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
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
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
End Class
