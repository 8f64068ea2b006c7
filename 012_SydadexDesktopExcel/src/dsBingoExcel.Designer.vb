Option Strict Off
Option Explicit On

<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsBingoExcel"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsBingoExcel
    Inherits Global.System.Data.DataSet
    
    Private tableBIE_COLUMNAS As BIE_COLUMNASDataTable
    
    Private tableBIE_CONSULTAS As BIE_CONSULTASDataTable
    
    Private tableBIE_ORDENACIONES As BIE_ORDENACIONESDataTable
    
    Private tableBIE_FILTROS As BIE_FILTROSDataTable
    
    Private tableBIE_PARAMETROS As BIE_PARAMETROSDataTable
    
    Private tableBIE_CONFIG As BIE_CONFIGDataTable
    
    Private relationFK_BIE_CONSULTAS_BIE_COLUMNAS As Global.System.Data.DataRelation
    
    Private relationFK_BIE_CONSULTAS_BIE_ORDENACIONES As Global.System.Data.DataRelation
    
    Private relationBIE_FILTROS_BIE_FILTROS As Global.System.Data.DataRelation
    
    Private relationFK_BIE_CONSULTAS_BIE_FILTROS As Global.System.Data.DataRelation
    
    Private relationBIE_CONSULTAS_BIE_PARAMETROS As Global.System.Data.DataRelation
    
    Private relationBIE_COLUMNAS_BIE_FILTROS As Global.System.Data.DataRelation
    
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
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("BIE_COLUMNAS")) Is Nothing) Then
                MyBase.Tables.Add(New BIE_COLUMNASDataTable(ds.Tables("BIE_COLUMNAS")))
            End If
            If (Not (ds.Tables("BIE_CONSULTAS")) Is Nothing) Then
                MyBase.Tables.Add(New BIE_CONSULTASDataTable(ds.Tables("BIE_CONSULTAS")))
            End If
            If (Not (ds.Tables("BIE_ORDENACIONES")) Is Nothing) Then
                MyBase.Tables.Add(New BIE_ORDENACIONESDataTable(ds.Tables("BIE_ORDENACIONES")))
            End If
            If (Not (ds.Tables("BIE_FILTROS")) Is Nothing) Then
                MyBase.Tables.Add(New BIE_FILTROSDataTable(ds.Tables("BIE_FILTROS")))
            End If
            If (Not (ds.Tables("BIE_PARAMETROS")) Is Nothing) Then
                MyBase.Tables.Add(New BIE_PARAMETROSDataTable(ds.Tables("BIE_PARAMETROS")))
            End If
            If (Not (ds.Tables("BIE_CONFIG")) Is Nothing) Then
                MyBase.Tables.Add(New BIE_CONFIGDataTable(ds.Tables("BIE_CONFIG")))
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
    Public ReadOnly Property BIE_COLUMNAS() As BIE_COLUMNASDataTable
        Get
            Return Me.tableBIE_COLUMNAS
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BIE_CONSULTAS() As BIE_CONSULTASDataTable
        Get
            Return Me.tableBIE_CONSULTAS
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BIE_ORDENACIONES() As BIE_ORDENACIONESDataTable
        Get
            Return Me.tableBIE_ORDENACIONES
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BIE_FILTROS() As BIE_FILTROSDataTable
        Get
            Return Me.tableBIE_FILTROS
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BIE_PARAMETROS() As BIE_PARAMETROSDataTable
        Get
            Return Me.tableBIE_PARAMETROS
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BIE_CONFIG() As BIE_CONFIGDataTable
        Get
            Return Me.tableBIE_CONFIG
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
        Dim cln As dsBingoExcel = CType(MyBase.Clone,dsBingoExcel)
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
            If (Not (ds.Tables("BIE_COLUMNAS")) Is Nothing) Then
                MyBase.Tables.Add(New BIE_COLUMNASDataTable(ds.Tables("BIE_COLUMNAS")))
            End If
            If (Not (ds.Tables("BIE_CONSULTAS")) Is Nothing) Then
                MyBase.Tables.Add(New BIE_CONSULTASDataTable(ds.Tables("BIE_CONSULTAS")))
            End If
            If (Not (ds.Tables("BIE_ORDENACIONES")) Is Nothing) Then
                MyBase.Tables.Add(New BIE_ORDENACIONESDataTable(ds.Tables("BIE_ORDENACIONES")))
            End If
            If (Not (ds.Tables("BIE_FILTROS")) Is Nothing) Then
                MyBase.Tables.Add(New BIE_FILTROSDataTable(ds.Tables("BIE_FILTROS")))
            End If
            If (Not (ds.Tables("BIE_PARAMETROS")) Is Nothing) Then
                MyBase.Tables.Add(New BIE_PARAMETROSDataTable(ds.Tables("BIE_PARAMETROS")))
            End If
            If (Not (ds.Tables("BIE_CONFIG")) Is Nothing) Then
                MyBase.Tables.Add(New BIE_CONFIGDataTable(ds.Tables("BIE_CONFIG")))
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
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableBIE_COLUMNAS = CType(MyBase.Tables("BIE_COLUMNAS"),BIE_COLUMNASDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBIE_COLUMNAS) Is Nothing) Then
                Me.tableBIE_COLUMNAS.InitVars
            End If
        End If
        Me.tableBIE_CONSULTAS = CType(MyBase.Tables("BIE_CONSULTAS"),BIE_CONSULTASDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBIE_CONSULTAS) Is Nothing) Then
                Me.tableBIE_CONSULTAS.InitVars
            End If
        End If
        Me.tableBIE_ORDENACIONES = CType(MyBase.Tables("BIE_ORDENACIONES"),BIE_ORDENACIONESDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBIE_ORDENACIONES) Is Nothing) Then
                Me.tableBIE_ORDENACIONES.InitVars
            End If
        End If
        Me.tableBIE_FILTROS = CType(MyBase.Tables("BIE_FILTROS"),BIE_FILTROSDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBIE_FILTROS) Is Nothing) Then
                Me.tableBIE_FILTROS.InitVars
            End If
        End If
        Me.tableBIE_PARAMETROS = CType(MyBase.Tables("BIE_PARAMETROS"),BIE_PARAMETROSDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBIE_PARAMETROS) Is Nothing) Then
                Me.tableBIE_PARAMETROS.InitVars
            End If
        End If
        Me.tableBIE_CONFIG = CType(MyBase.Tables("BIE_CONFIG"),BIE_CONFIGDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBIE_CONFIG) Is Nothing) Then
                Me.tableBIE_CONFIG.InitVars
            End If
        End If
        Me.relationFK_BIE_CONSULTAS_BIE_COLUMNAS = Me.Relations("FK_BIE_CONSULTAS_BIE_COLUMNAS")
        Me.relationFK_BIE_CONSULTAS_BIE_ORDENACIONES = Me.Relations("FK_BIE_CONSULTAS_BIE_ORDENACIONES")
        Me.relationBIE_FILTROS_BIE_FILTROS = Me.Relations("BIE_FILTROS_BIE_FILTROS")
        Me.relationFK_BIE_CONSULTAS_BIE_FILTROS = Me.Relations("FK_BIE_CONSULTAS_BIE_FILTROS")
        Me.relationBIE_CONSULTAS_BIE_PARAMETROS = Me.Relations("BIE_CONSULTAS_BIE_PARAMETROS")
        Me.relationBIE_COLUMNAS_BIE_FILTROS = Me.Relations("BIE_COLUMNAS_BIE_FILTROS")
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "dsBingoExcel"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsBingoExcel.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableBIE_COLUMNAS = New BIE_COLUMNASDataTable()
        MyBase.Tables.Add(Me.tableBIE_COLUMNAS)
        Me.tableBIE_CONSULTAS = New BIE_CONSULTASDataTable()
        MyBase.Tables.Add(Me.tableBIE_CONSULTAS)
        Me.tableBIE_ORDENACIONES = New BIE_ORDENACIONESDataTable()
        MyBase.Tables.Add(Me.tableBIE_ORDENACIONES)
        Me.tableBIE_FILTROS = New BIE_FILTROSDataTable()
        MyBase.Tables.Add(Me.tableBIE_FILTROS)
        Me.tableBIE_PARAMETROS = New BIE_PARAMETROSDataTable()
        MyBase.Tables.Add(Me.tableBIE_PARAMETROS)
        Me.tableBIE_CONFIG = New BIE_CONFIGDataTable()
        MyBase.Tables.Add(Me.tableBIE_CONFIG)
        Dim fkc As Global.System.Data.ForeignKeyConstraint
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BIE_CONSULTAS_BIE_COLUMNAS", New Global.System.Data.DataColumn() {Me.tableBIE_CONSULTAS.ID_CONSULTAColumn}, New Global.System.Data.DataColumn() {Me.tableBIE_COLUMNAS.ID_CONSULTAColumn})
        Me.tableBIE_COLUMNAS.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BIE_CONSULTAS_BIE_ORDENACIONES", New Global.System.Data.DataColumn() {Me.tableBIE_CONSULTAS.ID_CONSULTAColumn}, New Global.System.Data.DataColumn() {Me.tableBIE_ORDENACIONES.ID_CONSULTAColumn})
        Me.tableBIE_ORDENACIONES.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        Me.relationFK_BIE_CONSULTAS_BIE_COLUMNAS = New Global.System.Data.DataRelation("FK_BIE_CONSULTAS_BIE_COLUMNAS", New Global.System.Data.DataColumn() {Me.tableBIE_CONSULTAS.ID_CONSULTAColumn}, New Global.System.Data.DataColumn() {Me.tableBIE_COLUMNAS.ID_CONSULTAColumn}, false)
        Me.Relations.Add(Me.relationFK_BIE_CONSULTAS_BIE_COLUMNAS)
        Me.relationFK_BIE_CONSULTAS_BIE_ORDENACIONES = New Global.System.Data.DataRelation("FK_BIE_CONSULTAS_BIE_ORDENACIONES", New Global.System.Data.DataColumn() {Me.tableBIE_CONSULTAS.ID_CONSULTAColumn}, New Global.System.Data.DataColumn() {Me.tableBIE_ORDENACIONES.ID_CONSULTAColumn}, false)
        Me.Relations.Add(Me.relationFK_BIE_CONSULTAS_BIE_ORDENACIONES)
        Me.relationBIE_FILTROS_BIE_FILTROS = New Global.System.Data.DataRelation("BIE_FILTROS_BIE_FILTROS", New Global.System.Data.DataColumn() {Me.tableBIE_FILTROS.ID_FILTROColumn}, New Global.System.Data.DataColumn() {Me.tableBIE_FILTROS.ID_PADREColumn}, false)
        Me.Relations.Add(Me.relationBIE_FILTROS_BIE_FILTROS)
        Me.relationFK_BIE_CONSULTAS_BIE_FILTROS = New Global.System.Data.DataRelation("FK_BIE_CONSULTAS_BIE_FILTROS", New Global.System.Data.DataColumn() {Me.tableBIE_CONSULTAS.ID_CONSULTAColumn}, New Global.System.Data.DataColumn() {Me.tableBIE_FILTROS.ID_CONSULTAColumn}, false)
        Me.Relations.Add(Me.relationFK_BIE_CONSULTAS_BIE_FILTROS)
        Me.relationBIE_CONSULTAS_BIE_PARAMETROS = New Global.System.Data.DataRelation("BIE_CONSULTAS_BIE_PARAMETROS", New Global.System.Data.DataColumn() {Me.tableBIE_CONSULTAS.ID_CONSULTAColumn}, New Global.System.Data.DataColumn() {Me.tableBIE_PARAMETROS.ID_CONSULTAColumn}, false)
        Me.Relations.Add(Me.relationBIE_CONSULTAS_BIE_PARAMETROS)
        Me.relationBIE_COLUMNAS_BIE_FILTROS = New Global.System.Data.DataRelation("BIE_COLUMNAS_BIE_FILTROS", New Global.System.Data.DataColumn() {Me.tableBIE_COLUMNAS.ID_COLUMNAColumn}, New Global.System.Data.DataColumn() {Me.tableBIE_FILTROS.ID_COLUMNAColumn}, false)
        Me.Relations.Add(Me.relationBIE_COLUMNAS_BIE_FILTROS)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeBIE_COLUMNAS() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeBIE_CONSULTAS() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeBIE_ORDENACIONES() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeBIE_FILTROS() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeBIE_PARAMETROS() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeBIE_CONFIG() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsBingoExcel = New dsBingoExcel()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class BIE_COLUMNASDataTable
        Inherits Global.System.Data.TypedTableBase(Of BIE_COLUMNASRow)
        
        Private columnID_COLUMNA As Global.System.Data.DataColumn
        
        Private columnID_CONSULTA As Global.System.Data.DataColumn
        
        Private columnID_OBJETO As Global.System.Data.DataColumn
        
        Private columnNOMBRE As Global.System.Data.DataColumn
        
        Private columnES_FORMULA As Global.System.Data.DataColumn
        
        Private columnFORMULA As Global.System.Data.DataColumn
        
        Private columnES_DATAINPUT As Global.System.Data.DataColumn
        
        Private columnID_OBJETO_CONSULTA As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "BIE_COLUMNAS"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ID_COLUMNAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_COLUMNA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ID_CONSULTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_CONSULTA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ID_OBJETOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_OBJETO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property NOMBREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOMBRE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ES_FORMULAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnES_FORMULA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property FORMULAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFORMULA
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BIE_COLUMNASRowChanging As BIE_COLUMNASRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BIE_COLUMNASRowChanged As BIE_COLUMNASRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BIE_COLUMNASRowDeleting As BIE_COLUMNASRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BIE_COLUMNASRowDeleted As BIE_COLUMNASRowChangeEventHandler
        
    End Class
    
End Class
