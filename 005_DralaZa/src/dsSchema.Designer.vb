Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsSchema"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class dsSchema
    Inherits Global.System.Data.DataSet
    
    Private tableA_COLUMNS As A_COLUMNSDataTable
    
    Private tableA_CONSTRAINTS As A_CONSTRAINTSDataTable
    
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
            If (Not (ds.Tables("A_COLUMNS")) Is Nothing) Then
                MyBase.Tables.Add(New A_COLUMNSDataTable(ds.Tables("A_COLUMNS")))
            End If
            If (Not (ds.Tables("A_CONSTRAINTS")) Is Nothing) Then
                MyBase.Tables.Add(New A_CONSTRAINTSDataTable(ds.Tables("A_CONSTRAINTS")))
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
    Public ReadOnly Property A_COLUMNS() As A_COLUMNSDataTable
        Get
            Return Me.tableA_COLUMNS
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property A_CONSTRAINTS() As A_CONSTRAINTSDataTable
        Get
            Return Me.tableA_CONSTRAINTS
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
        Dim cln As dsSchema = CType(MyBase.Clone,dsSchema)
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
            If (Not (ds.Tables("A_COLUMNS")) Is Nothing) Then
                MyBase.Tables.Add(New A_COLUMNSDataTable(ds.Tables("A_COLUMNS")))
            End If
            If (Not (ds.Tables("A_CONSTRAINTS")) Is Nothing) Then
                MyBase.Tables.Add(New A_CONSTRAINTSDataTable(ds.Tables("A_CONSTRAINTS")))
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
        Me.tableA_COLUMNS = CType(MyBase.Tables("A_COLUMNS"),A_COLUMNSDataTable)
        If (initTable = true) Then
            If (Not (Me.tableA_COLUMNS) Is Nothing) Then
                Me.tableA_COLUMNS.InitVars
            End If
        End If
        Me.tableA_CONSTRAINTS = CType(MyBase.Tables("A_CONSTRAINTS"),A_CONSTRAINTSDataTable)
        If (initTable = true) Then
            If (Not (Me.tableA_CONSTRAINTS) Is Nothing) Then
                Me.tableA_CONSTRAINTS.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "dsSchema"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsSchema.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableA_COLUMNS = New A_COLUMNSDataTable()
        MyBase.Tables.Add(Me.tableA_COLUMNS)
        Me.tableA_CONSTRAINTS = New A_CONSTRAINTSDataTable()
        MyBase.Tables.Add(Me.tableA_CONSTRAINTS)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeA_COLUMNS() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeA_CONSTRAINTS() As Boolean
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
        Dim ds As dsSchema = New dsSchema()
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
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Delegate Sub A_COLUMNSRowChangeEventHandler(ByVal sender As Object, ByVal e As A_COLUMNSRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Delegate Sub A_CONSTRAINTSRowChangeEventHandler(ByVal sender As Object, ByVal e As A_CONSTRAINTSRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class A_COLUMNSDataTable
        Inherits Global.System.Data.TypedTableBase(Of A_COLUMNSRow)
        
        Private columnTABLE_CATALOG As Global.System.Data.DataColumn
        
        Private columnTABLE_SCHEMA As Global.System.Data.DataColumn
        
        Private columnTABLE_NAME As Global.System.Data.DataColumn
        
        Private columnCOLUMN_NAME As Global.System.Data.DataColumn
        
        Private columnORDINAL_POSITION As Global.System.Data.DataColumn
        
        Private columnCOLUMN_DEFAULT As Global.System.Data.DataColumn
        
        Private columnIS_NULLABLE As Global.System.Data.DataColumn
        
        Private columnDATA_TYPE As Global.System.Data.DataColumn
        
        Private columnCHARACTER_MAXIMUM_LENGTH As Global.System.Data.DataColumn
        
        Private columnCHARACTER_OCTET_LENGTH As Global.System.Data.DataColumn
        
        Private columnNUMERIC_PRECISION As Global.System.Data.DataColumn
        
        Private columnNUMERIC_PRECISION_RADIX As Global.System.Data.DataColumn
        
        Private columnNUMERIC_SCALE As Global.System.Data.DataColumn
        
        Private columnDATETIME_PRECISION As Global.System.Data.DataColumn
        
        Private columnCHARACTER_SET_CATALOG As Global.System.Data.DataColumn
        
        Private columnCHARACTER_SET_SCHEMA As Global.System.Data.DataColumn
        
        Private columnCHARACTER_SET_NAME As Global.System.Data.DataColumn
        
        Private columnCOLLATION_CATALOG As Global.System.Data.DataColumn
        
        Private columnCOLLATION_SCHEMA As Global.System.Data.DataColumn
        
        Private columnCOLLATION_NAME As Global.System.Data.DataColumn
        
        Private columnDOMAIN_CATALOG As Global.System.Data.DataColumn
        
        Private columnDOMAIN_SCHEMA As Global.System.Data.DataColumn
        
        Private columnDOMAIN_NAME As Global.System.Data.DataColumn
        
        Private columnIS_IDENTITY As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "A_COLUMNS"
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
        Public ReadOnly Property TABLE_CATALOGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTABLE_CATALOG
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TABLE_SCHEMAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTABLE_SCHEMA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TABLE_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTABLE_NAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property COLUMN_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOLUMN_NAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ORDINAL_POSITIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnORDINAL_POSITION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property COLUMN_DEFAULTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOLUMN_DEFAULT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property IS_NULLABLEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIS_NULLABLE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property DATA_TYPEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDATA_TYPE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property CHARACTER_MAXIMUM_LENGTHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCHARACTER_MAXIMUM_LENGTH
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property CHARACTER_OCTET_LENGTHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCHARACTER_OCTET_LENGTH
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property NUMERIC_PRECISIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERIC_PRECISION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property NUMERIC_PRECISION_RADIXColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERIC_PRECISION_RADIX
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property NUMERIC_SCALEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERIC_SCALE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property DATETIME_PRECISIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDATETIME_PRECISION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property CHARACTER_SET_CATALOGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCHARACTER_SET_CATALOG
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property CHARACTER_SET_SCHEMAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCHARACTER_SET_SCHEMA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property CHARACTER_SET_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCHARACTER_SET_NAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property COLLATION_CATALOGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOLLATION_CATALOG
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property COLLATION_SCHEMAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOLLATION_SCHEMA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property COLLATION_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOLLATION_NAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property DOMAIN_CATALOGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDOMAIN_CATALOG
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property DOMAIN_SCHEMAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDOMAIN_SCHEMA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property DOMAIN_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDOMAIN_NAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property IS_IDENTITYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIS_IDENTITY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As A_COLUMNSRow
            Get
                Return CType(Me.Rows(index),A_COLUMNSRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event A_COLUMNSRowChanging As A_COLUMNSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event A_COLUMNSRowChanged As A_COLUMNSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event A_COLUMNSRowDeleting As A_COLUMNSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event A_COLUMNSRowDeleted As A_COLUMNSRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddA_COLUMNSRow(ByVal row As A_COLUMNSRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddA_COLUMNSRow( _
                    ByVal TABLE_CATALOG As String,  _
                    ByVal TABLE_SCHEMA As String,  _
                    ByVal TABLE_NAME As String,  _
                    ByVal COLUMN_NAME As String,  _
                    ByVal ORDINAL_POSITION As Integer,  _
                    ByVal COLUMN_DEFAULT As String,  _
                    ByVal IS_NULLABLE As String,  _
                    ByVal DATA_TYPE As String,  _
                    ByVal CHARACTER_MAXIMUM_LENGTH As Integer,  _
                    ByVal CHARACTER_OCTET_LENGTH As Integer,  _
                    ByVal NUMERIC_PRECISION As Byte,  _
                    ByVal NUMERIC_PRECISION_RADIX As Short,  _
                    ByVal NUMERIC_SCALE As Integer,  _
                    ByVal DATETIME_PRECISION As Short,  _
                    ByVal CHARACTER_SET_CATALOG As String,  _
                    ByVal CHARACTER_SET_SCHEMA As String,  _
                    ByVal CHARACTER_SET_NAME As String,  _
                    ByVal COLLATION_CATALOG As String,  _
                    ByVal COLLATION_SCHEMA As String,  _
                    ByVal COLLATION_NAME As String,  _
                    ByVal DOMAIN_CATALOG As String,  _
                    ByVal DOMAIN_SCHEMA As String,  _
                    ByVal DOMAIN_NAME As String,  _
                    ByVal IS_IDENTITY As Integer) As A_COLUMNSRow
            Dim rowA_COLUMNSRow As A_COLUMNSRow = CType(Me.NewRow,A_COLUMNSRow)
            Dim columnValuesArray() As Object = New Object() {TABLE_CATALOG, TABLE_SCHEMA, TABLE_NAME, COLUMN_NAME, ORDINAL_POSITION, COLUMN_DEFAULT, IS_NULLABLE, DATA_TYPE, CHARACTER_MAXIMUM_LENGTH, CHARACTER_OCTET_LENGTH, NUMERIC_PRECISION, NUMERIC_PRECISION_RADIX, NUMERIC_SCALE, DATETIME_PRECISION, CHARACTER_SET_CATALOG, CHARACTER_SET_SCHEMA, CHARACTER_SET_NAME, COLLATION_CATALOG, COLLATION_SCHEMA, COLLATION_NAME, DOMAIN_CATALOG, DOMAIN_SCHEMA, DOMAIN_NAME, IS_IDENTITY}
            rowA_COLUMNSRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowA_COLUMNSRow)
            Return rowA_COLUMNSRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As A_COLUMNSDataTable = CType(MyBase.Clone,A_COLUMNSDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New A_COLUMNSDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnTABLE_CATALOG = MyBase.Columns("TABLE_CATALOG")
            Me.columnTABLE_SCHEMA = MyBase.Columns("TABLE_SCHEMA")
            Me.columnTABLE_NAME = MyBase.Columns("TABLE_NAME")
            Me.columnCOLUMN_NAME = MyBase.Columns("COLUMN_NAME")
            Me.columnORDINAL_POSITION = MyBase.Columns("ORDINAL_POSITION")
            Me.columnCOLUMN_DEFAULT = MyBase.Columns("COLUMN_DEFAULT")
            Me.columnIS_NULLABLE = MyBase.Columns("IS_NULLABLE")
            Me.columnDATA_TYPE = MyBase.Columns("DATA_TYPE")
            Me.columnCHARACTER_MAXIMUM_LENGTH = MyBase.Columns("CHARACTER_MAXIMUM_LENGTH")
            Me.columnCHARACTER_OCTET_LENGTH = MyBase.Columns("CHARACTER_OCTET_LENGTH")
            Me.columnNUMERIC_PRECISION = MyBase.Columns("NUMERIC_PRECISION")
            Me.columnNUMERIC_PRECISION_RADIX = MyBase.Columns("NUMERIC_PRECISION_RADIX")
            Me.columnNUMERIC_SCALE = MyBase.Columns("NUMERIC_SCALE")
            Me.columnDATETIME_PRECISION = MyBase.Columns("DATETIME_PRECISION")
            Me.columnCHARACTER_SET_CATALOG = MyBase.Columns("CHARACTER_SET_CATALOG")
            Me.columnCHARACTER_SET_SCHEMA = MyBase.Columns("CHARACTER_SET_SCHEMA")
            Me.columnCHARACTER_SET_NAME = MyBase.Columns("CHARACTER_SET_NAME")
            Me.columnCOLLATION_CATALOG = MyBase.Columns("COLLATION_CATALOG")
            Me.columnCOLLATION_SCHEMA = MyBase.Columns("COLLATION_SCHEMA")
            Me.columnCOLLATION_NAME = MyBase.Columns("COLLATION_NAME")
            Me.columnDOMAIN_CATALOG = MyBase.Columns("DOMAIN_CATALOG")
            Me.columnDOMAIN_SCHEMA = MyBase.Columns("DOMAIN_SCHEMA")
            Me.columnDOMAIN_NAME = MyBase.Columns("DOMAIN_NAME")
            Me.columnIS_IDENTITY = MyBase.Columns("IS_IDENTITY")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnTABLE_CATALOG = New Global.System.Data.DataColumn("TABLE_CATALOG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTABLE_CATALOG)
            Me.columnTABLE_SCHEMA = New Global.System.Data.DataColumn("TABLE_SCHEMA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTABLE_SCHEMA)
            Me.columnTABLE_NAME = New Global.System.Data.DataColumn("TABLE_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTABLE_NAME)
            Me.columnCOLUMN_NAME = New Global.System.Data.DataColumn("COLUMN_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOLUMN_NAME)
            Me.columnORDINAL_POSITION = New Global.System.Data.DataColumn("ORDINAL_POSITION", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnORDINAL_POSITION)
            Me.columnCOLUMN_DEFAULT = New Global.System.Data.DataColumn("COLUMN_DEFAULT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOLUMN_DEFAULT)
            Me.columnIS_NULLABLE = New Global.System.Data.DataColumn("IS_NULLABLE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIS_NULLABLE)
            Me.columnDATA_TYPE = New Global.System.Data.DataColumn("DATA_TYPE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDATA_TYPE)
            Me.columnCHARACTER_MAXIMUM_LENGTH = New Global.System.Data.DataColumn("CHARACTER_MAXIMUM_LENGTH", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCHARACTER_MAXIMUM_LENGTH)
            Me.columnCHARACTER_OCTET_LENGTH = New Global.System.Data.DataColumn("CHARACTER_OCTET_LENGTH", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCHARACTER_OCTET_LENGTH)
            Me.columnNUMERIC_PRECISION = New Global.System.Data.DataColumn("NUMERIC_PRECISION", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERIC_PRECISION)
            Me.columnNUMERIC_PRECISION_RADIX = New Global.System.Data.DataColumn("NUMERIC_PRECISION_RADIX", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERIC_PRECISION_RADIX)
            Me.columnNUMERIC_SCALE = New Global.System.Data.DataColumn("NUMERIC_SCALE", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERIC_SCALE)
            Me.columnDATETIME_PRECISION = New Global.System.Data.DataColumn("DATETIME_PRECISION", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDATETIME_PRECISION)
            Me.columnCHARACTER_SET_CATALOG = New Global.System.Data.DataColumn("CHARACTER_SET_CATALOG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCHARACTER_SET_CATALOG)
            Me.columnCHARACTER_SET_SCHEMA = New Global.System.Data.DataColumn("CHARACTER_SET_SCHEMA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCHARACTER_SET_SCHEMA)
            Me.columnCHARACTER_SET_NAME = New Global.System.Data.DataColumn("CHARACTER_SET_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCHARACTER_SET_NAME)
            Me.columnCOLLATION_CATALOG = New Global.System.Data.DataColumn("COLLATION_CATALOG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOLLATION_CATALOG)
            Me.columnCOLLATION_SCHEMA = New Global.System.Data.DataColumn("COLLATION_SCHEMA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOLLATION_SCHEMA)
            Me.columnCOLLATION_NAME = New Global.System.Data.DataColumn("COLLATION_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOLLATION_NAME)
            Me.columnDOMAIN_CATALOG = New Global.System.Data.DataColumn("DOMAIN_CATALOG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDOMAIN_CATALOG)
            Me.columnDOMAIN_SCHEMA = New Global.System.Data.DataColumn("DOMAIN_SCHEMA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDOMAIN_SCHEMA)
            Me.columnDOMAIN_NAME = New Global.System.Data.DataColumn("DOMAIN_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDOMAIN_NAME)
            Me.columnIS_IDENTITY = New Global.System.Data.DataColumn("IS_IDENTITY", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIS_IDENTITY)
            Me.columnTABLE_CATALOG.ReadOnly = true
            Me.columnTABLE_CATALOG.MaxLength = 128
            Me.columnTABLE_SCHEMA.ReadOnly = true
            Me.columnTABLE_SCHEMA.MaxLength = 128
            Me.columnTABLE_NAME.AllowDBNull = false
            Me.columnTABLE_NAME.MaxLength = 128
            Me.columnCOLUMN_NAME.MaxLength = 128
            Me.columnORDINAL_POSITION.ReadOnly = true
            Me.columnCOLUMN_DEFAULT.ReadOnly = true
            Me.columnCOLUMN_DEFAULT.MaxLength = 4000
            Me.columnIS_NULLABLE.ReadOnly = true
            Me.columnIS_NULLABLE.MaxLength = 3
            Me.columnDATA_TYPE.ReadOnly = true
            Me.columnDATA_TYPE.MaxLength = 128
            Me.columnCHARACTER_MAXIMUM_LENGTH.ReadOnly = true
            Me.columnCHARACTER_OCTET_LENGTH.ReadOnly = true
            Me.columnNUMERIC_PRECISION.ReadOnly = true
            Me.columnNUMERIC_PRECISION_RADIX.ReadOnly = true
            Me.columnNUMERIC_SCALE.ReadOnly = true
            Me.columnDATETIME_PRECISION.ReadOnly = true
            Me.columnCHARACTER_SET_CATALOG.ReadOnly = true
            Me.columnCHARACTER_SET_CATALOG.MaxLength = 128
            Me.columnCHARACTER_SET_SCHEMA.ReadOnly = true
            Me.columnCHARACTER_SET_SCHEMA.MaxLength = 128
            Me.columnCHARACTER_SET_NAME.ReadOnly = true
            Me.columnCHARACTER_SET_NAME.MaxLength = 128
            Me.columnCOLLATION_CATALOG.ReadOnly = true
            Me.columnCOLLATION_CATALOG.MaxLength = 128
            Me.columnCOLLATION_SCHEMA.ReadOnly = true
            Me.columnCOLLATION_SCHEMA.MaxLength = 128
            Me.columnCOLLATION_NAME.ReadOnly = true
            Me.columnCOLLATION_NAME.MaxLength = 128
            Me.columnDOMAIN_CATALOG.ReadOnly = true
            Me.columnDOMAIN_CATALOG.MaxLength = 128
            Me.columnDOMAIN_SCHEMA.ReadOnly = true
            Me.columnDOMAIN_SCHEMA.MaxLength = 128
            Me.columnDOMAIN_NAME.ReadOnly = true
            Me.columnDOMAIN_NAME.MaxLength = 128
            Me.columnIS_IDENTITY.ReadOnly = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewA_COLUMNSRow() As A_COLUMNSRow
            Return CType(Me.NewRow,A_COLUMNSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New A_COLUMNSRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(A_COLUMNSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.A_COLUMNSRowChangedEvent) Is Nothing) Then
                RaiseEvent A_COLUMNSRowChanged(Me, New A_COLUMNSRowChangeEvent(CType(e.Row,A_COLUMNSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.A_COLUMNSRowChangingEvent) Is Nothing) Then
                RaiseEvent A_COLUMNSRowChanging(Me, New A_COLUMNSRowChangeEvent(CType(e.Row,A_COLUMNSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.A_COLUMNSRowDeletedEvent) Is Nothing) Then
                RaiseEvent A_COLUMNSRowDeleted(Me, New A_COLUMNSRowChangeEvent(CType(e.Row,A_COLUMNSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.A_COLUMNSRowDeletingEvent) Is Nothing) Then
                RaiseEvent A_COLUMNSRowDeleting(Me, New A_COLUMNSRowChangeEvent(CType(e.Row,A_COLUMNSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemoveA_COLUMNSRow(ByVal row As A_COLUMNSRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsSchema = New dsSchema()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "A_COLUMNSDataTable"
            type.Attributes.Add(attribute2)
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
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class A_CONSTRAINTSDataTable
        Inherits Global.System.Data.TypedTableBase(Of A_CONSTRAINTSRow)
        
        Private columnCONSTRAINT_CATALOG As Global.System.Data.DataColumn
        
        Private columnCONSTRAINT_SCHEMA As Global.System.Data.DataColumn
        
        Private columnCONSTRAINT_NAME As Global.System.Data.DataColumn
        
        Private columnTABLE_CATALOG As Global.System.Data.DataColumn
        
        Private columnTABLE_SCHEMA As Global.System.Data.DataColumn
        
        Private columnTABLE_NAME As Global.System.Data.DataColumn
        
        Private columnCONSTRAINT_TYPE As Global.System.Data.DataColumn
        
        Private columnIS_DEFERRABLE As Global.System.Data.DataColumn
        
        Private columnINITIALLY_DEFERRED As Global.System.Data.DataColumn
        
        Private columnTABLE2_CATALOG As Global.System.Data.DataColumn
        
        Private columnTABLE2_SCHEMA As Global.System.Data.DataColumn
        
        Private columnTABLE2_NAME As Global.System.Data.DataColumn
        
        Private columnCOLUMN_NAME As Global.System.Data.DataColumn
        
        Private columnORDINAL_POSITION As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "A_CONSTRAINTS"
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
        Public ReadOnly Property CONSTRAINT_CATALOGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCONSTRAINT_CATALOG
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property CONSTRAINT_SCHEMAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCONSTRAINT_SCHEMA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property CONSTRAINT_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCONSTRAINT_NAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TABLE_CATALOGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTABLE_CATALOG
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TABLE_SCHEMAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTABLE_SCHEMA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TABLE_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTABLE_NAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property CONSTRAINT_TYPEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCONSTRAINT_TYPE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property IS_DEFERRABLEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIS_DEFERRABLE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property INITIALLY_DEFERREDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnINITIALLY_DEFERRED
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TABLE2_CATALOGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTABLE2_CATALOG
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TABLE2_SCHEMAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTABLE2_SCHEMA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TABLE2_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTABLE2_NAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property COLUMN_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOLUMN_NAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ORDINAL_POSITIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnORDINAL_POSITION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As A_CONSTRAINTSRow
            Get
                Return CType(Me.Rows(index),A_CONSTRAINTSRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event A_CONSTRAINTSRowChanging As A_CONSTRAINTSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event A_CONSTRAINTSRowChanged As A_CONSTRAINTSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event A_CONSTRAINTSRowDeleting As A_CONSTRAINTSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event A_CONSTRAINTSRowDeleted As A_CONSTRAINTSRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddA_CONSTRAINTSRow(ByVal row As A_CONSTRAINTSRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddA_CONSTRAINTSRow( _
                    ByVal CONSTRAINT_CATALOG As String,  _
                    ByVal CONSTRAINT_SCHEMA As String,  _
                    ByVal CONSTRAINT_NAME As String,  _
                    ByVal TABLE_CATALOG As String,  _
                    ByVal TABLE_SCHEMA As String,  _
                    ByVal TABLE_NAME As String,  _
                    ByVal CONSTRAINT_TYPE As String,  _
                    ByVal IS_DEFERRABLE As String,  _
                    ByVal INITIALLY_DEFERRED As String,  _
                    ByVal TABLE2_CATALOG As String,  _
                    ByVal TABLE2_SCHEMA As String,  _
                    ByVal TABLE2_NAME As String,  _
                    ByVal COLUMN_NAME As String,  _
                    ByVal ORDINAL_POSITION As Integer) As A_CONSTRAINTSRow
            Dim rowA_CONSTRAINTSRow As A_CONSTRAINTSRow = CType(Me.NewRow,A_CONSTRAINTSRow)
            Dim columnValuesArray() As Object = New Object() {CONSTRAINT_CATALOG, CONSTRAINT_SCHEMA, CONSTRAINT_NAME, TABLE_CATALOG, TABLE_SCHEMA, TABLE_NAME, CONSTRAINT_TYPE, IS_DEFERRABLE, INITIALLY_DEFERRED, TABLE2_CATALOG, TABLE2_SCHEMA, TABLE2_NAME, COLUMN_NAME, ORDINAL_POSITION}
            rowA_CONSTRAINTSRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowA_CONSTRAINTSRow)
            Return rowA_CONSTRAINTSRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As A_CONSTRAINTSDataTable = CType(MyBase.Clone,A_CONSTRAINTSDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New A_CONSTRAINTSDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnCONSTRAINT_CATALOG = MyBase.Columns("CONSTRAINT_CATALOG")
            Me.columnCONSTRAINT_SCHEMA = MyBase.Columns("CONSTRAINT_SCHEMA")
            Me.columnCONSTRAINT_NAME = MyBase.Columns("CONSTRAINT_NAME")
            Me.columnTABLE_CATALOG = MyBase.Columns("TABLE_CATALOG")
            Me.columnTABLE_SCHEMA = MyBase.Columns("TABLE_SCHEMA")
            Me.columnTABLE_NAME = MyBase.Columns("TABLE_NAME")
            Me.columnCONSTRAINT_TYPE = MyBase.Columns("CONSTRAINT_TYPE")
            Me.columnIS_DEFERRABLE = MyBase.Columns("IS_DEFERRABLE")
            Me.columnINITIALLY_DEFERRED = MyBase.Columns("INITIALLY_DEFERRED")
            Me.columnTABLE2_CATALOG = MyBase.Columns("TABLE2_CATALOG")
            Me.columnTABLE2_SCHEMA = MyBase.Columns("TABLE2_SCHEMA")
            Me.columnTABLE2_NAME = MyBase.Columns("TABLE2_NAME")
            Me.columnCOLUMN_NAME = MyBase.Columns("COLUMN_NAME")
            Me.columnORDINAL_POSITION = MyBase.Columns("ORDINAL_POSITION")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnCONSTRAINT_CATALOG = New Global.System.Data.DataColumn("CONSTRAINT_CATALOG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCONSTRAINT_CATALOG)
            Me.columnCONSTRAINT_SCHEMA = New Global.System.Data.DataColumn("CONSTRAINT_SCHEMA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCONSTRAINT_SCHEMA)
            Me.columnCONSTRAINT_NAME = New Global.System.Data.DataColumn("CONSTRAINT_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCONSTRAINT_NAME)
            Me.columnTABLE_CATALOG = New Global.System.Data.DataColumn("TABLE_CATALOG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTABLE_CATALOG)
            Me.columnTABLE_SCHEMA = New Global.System.Data.DataColumn("TABLE_SCHEMA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTABLE_SCHEMA)
            Me.columnTABLE_NAME = New Global.System.Data.DataColumn("TABLE_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTABLE_NAME)
            Me.columnCONSTRAINT_TYPE = New Global.System.Data.DataColumn("CONSTRAINT_TYPE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCONSTRAINT_TYPE)
            Me.columnIS_DEFERRABLE = New Global.System.Data.DataColumn("IS_DEFERRABLE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIS_DEFERRABLE)
            Me.columnINITIALLY_DEFERRED = New Global.System.Data.DataColumn("INITIALLY_DEFERRED", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnINITIALLY_DEFERRED)
            Me.columnTABLE2_CATALOG = New Global.System.Data.DataColumn("TABLE2_CATALOG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTABLE2_CATALOG)
            Me.columnTABLE2_SCHEMA = New Global.System.Data.DataColumn("TABLE2_SCHEMA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTABLE2_SCHEMA)
            Me.columnTABLE2_NAME = New Global.System.Data.DataColumn("TABLE2_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTABLE2_NAME)
            Me.columnCOLUMN_NAME = New Global.System.Data.DataColumn("COLUMN_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOLUMN_NAME)
            Me.columnORDINAL_POSITION = New Global.System.Data.DataColumn("ORDINAL_POSITION", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnORDINAL_POSITION)
            Me.columnCONSTRAINT_CATALOG.ReadOnly = true
            Me.columnCONSTRAINT_CATALOG.MaxLength = 128
            Me.columnCONSTRAINT_SCHEMA.ReadOnly = true
            Me.columnCONSTRAINT_SCHEMA.MaxLength = 128
            Me.columnCONSTRAINT_NAME.AllowDBNull = false
            Me.columnCONSTRAINT_NAME.MaxLength = 128
            Me.columnTABLE_CATALOG.ReadOnly = true
            Me.columnTABLE_CATALOG.MaxLength = 128
            Me.columnTABLE_SCHEMA.ReadOnly = true
            Me.columnTABLE_SCHEMA.MaxLength = 128
            Me.columnTABLE_NAME.MaxLength = 128
            Me.columnCONSTRAINT_TYPE.ReadOnly = true
            Me.columnCONSTRAINT_TYPE.MaxLength = 11
            Me.columnIS_DEFERRABLE.ReadOnly = true
            Me.columnIS_DEFERRABLE.MaxLength = 2
            Me.columnINITIALLY_DEFERRED.ReadOnly = true
            Me.columnINITIALLY_DEFERRED.MaxLength = 2
            Me.columnTABLE2_CATALOG.MaxLength = 128
            Me.columnTABLE2_SCHEMA.MaxLength = 128
            Me.columnTABLE2_NAME.AllowDBNull = false
            Me.columnTABLE2_NAME.MaxLength = 128
            Me.columnCOLUMN_NAME.MaxLength = 128
            Me.columnORDINAL_POSITION.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewA_CONSTRAINTSRow() As A_CONSTRAINTSRow
            Return CType(Me.NewRow,A_CONSTRAINTSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New A_CONSTRAINTSRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(A_CONSTRAINTSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.A_CONSTRAINTSRowChangedEvent) Is Nothing) Then
                RaiseEvent A_CONSTRAINTSRowChanged(Me, New A_CONSTRAINTSRowChangeEvent(CType(e.Row,A_CONSTRAINTSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.A_CONSTRAINTSRowChangingEvent) Is Nothing) Then
                RaiseEvent A_CONSTRAINTSRowChanging(Me, New A_CONSTRAINTSRowChangeEvent(CType(e.Row,A_CONSTRAINTSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.A_CONSTRAINTSRowDeletedEvent) Is Nothing) Then
                RaiseEvent A_CONSTRAINTSRowDeleted(Me, New A_CONSTRAINTSRowChangeEvent(CType(e.Row,A_CONSTRAINTSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.A_CONSTRAINTSRowDeletingEvent) Is Nothing) Then
                RaiseEvent A_CONSTRAINTSRowDeleting(Me, New A_CONSTRAINTSRowChangeEvent(CType(e.Row,A_CONSTRAINTSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemoveA_CONSTRAINTSRow(ByVal row As A_CONSTRAINTSRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsSchema = New dsSchema()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "A_CONSTRAINTSDataTable"
            type.Attributes.Add(attribute2)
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
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class A_COLUMNSRow
        Inherits Global.System.Data.DataRow
        
        Private tableA_COLUMNS As A_COLUMNSDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableA_COLUMNS = CType(Me.Table,A_COLUMNSDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TABLE_CATALOG() As String
            Get
                Try 
                    Return CType(Me(Me.tableA_COLUMNS.TABLE_CATALOGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TABLE_CATALOG' de la tabla 'A_COLUMNS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableA_COLUMNS.TABLE_CATALOGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TABLE_SCHEMA() As String
            Get
                Try 
                    Return CType(Me(Me.tableA_COLUMNS.TABLE_SCHEMAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TABLE_SCHEMA' de la tabla 'A_COLUMNS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableA_COLUMNS.TABLE_SCHEMAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TABLE_NAME() As String
            Get
                Return CType(Me(Me.tableA_COLUMNS.TABLE_NAMEColumn),String)
            End Get
            Set
                Me(Me.tableA_COLUMNS.TABLE_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property COLUMN_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableA_COLUMNS.COLUMN_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'COLUMN_NAME' de la tabla 'A_COLUMNS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableA_COLUMNS.COLUMN_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ORDINAL_POSITION() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableA_COLUMNS.ORDINAL_POSITIONColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ORDINAL_POSITION' de la tabla 'A_COLUMNS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableA_COLUMNS.ORDINAL_POSITIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property COLUMN_DEFAULT() As String
            Get
                Try 
                    Return CType(Me(Me.tableA_COLUMNS.COLUMN_DEFAULTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'COLUMN_DEFAULT' de la tabla 'A_COLUMNS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableA_COLUMNS.COLUMN_DEFAULTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property IS_NULLABLE() As String
            Get
                Try 
                    Return CType(Me(Me.tableA_COLUMNS.IS_NULLABLEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IS_NULLABLE' de la tabla 'A_COLUMNS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableA_COLUMNS.IS_NULLABLEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DATA_TYPE() As String
            Get
                Try 
                    Return CType(Me(Me.tableA_COLUMNS.DATA_TYPEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DATA_TYPE' de la tabla 'A_COLUMNS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableA_COLUMNS.DATA_TYPEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CHARACTER_MAXIMUM_LENGTH() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableA_COLUMNS.CHARACTER_MAXIMUM_LENGTHColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CHARACTER_MAXIMUM_LENGTH' de la tabla 'A_COLUMNS' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableA_COLUMNS.CHARACTER_MAXIMUM_LENGTHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CHARACTER_OCTET_LENGTH() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableA_COLUMNS.CHARACTER_OCTET_LENGTHColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CHARACTER_OCTET_LENGTH' de la tabla 'A_COLUMNS' es DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableA_COLUMNS.CHARACTER_OCTET_LENGTHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NUMERIC_PRECISION() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableA_COLUMNS.NUMERIC_PRECISIONColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERIC_PRECISION' de la tabla 'A_COLUMNS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableA_COLUMNS.NUMERIC_PRECISIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NUMERIC_PRECISION_RADIX() As Short
            Get
                Try 
                    Return CType(Me(Me.tableA_COLUMNS.NUMERIC_PRECISION_RADIXColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERIC_PRECISION_RADIX' de la tabla 'A_COLUMNS' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableA_COLUMNS.NUMERIC_PRECISION_RADIXColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NUMERIC_SCALE() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableA_COLUMNS.NUMERIC_SCALEColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERIC_SCALE' de la tabla 'A_COLUMNS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableA_COLUMNS.NUMERIC_SCALEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DATETIME_PRECISION() As Short
            Get
                Try 
                    Return CType(Me(Me.tableA_COLUMNS.DATETIME_PRECISIONColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DATETIME_PRECISION' de la tabla 'A_COLUMNS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableA_COLUMNS.DATETIME_PRECISIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CHARACTER_SET_CATALOG() As String
            Get
                Try 
                    Return CType(Me(Me.tableA_COLUMNS.CHARACTER_SET_CATALOGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CHARACTER_SET_CATALOG' de la tabla 'A_COLUMNS' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableA_COLUMNS.CHARACTER_SET_CATALOGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CHARACTER_SET_SCHEMA() As String
            Get
                Try 
                    Return CType(Me(Me.tableA_COLUMNS.CHARACTER_SET_SCHEMAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CHARACTER_SET_SCHEMA' de la tabla 'A_COLUMNS' es DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableA_COLUMNS.CHARACTER_SET_SCHEMAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CHARACTER_SET_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableA_COLUMNS.CHARACTER_SET_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CHARACTER_SET_NAME' de la tabla 'A_COLUMNS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableA_COLUMNS.CHARACTER_SET_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property COLLATION_CATALOG() As String
            Get
                Try 
                    Return CType(Me(Me.tableA_COLUMNS.COLLATION_CATALOGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'COLLATION_CATALOG' de la tabla 'A_COLUMNS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableA_COLUMNS.COLLATION_CATALOGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property COLLATION_SCHEMA() As String
            Get
                Try 
                    Return CType(Me(Me.tableA_COLUMNS.COLLATION_SCHEMAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'COLLATION_SCHEMA' de la tabla 'A_COLUMNS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableA_COLUMNS.COLLATION_SCHEMAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property COLLATION_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableA_COLUMNS.COLLATION_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'COLLATION_NAME' de la tabla 'A_COLUMNS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableA_COLUMNS.COLLATION_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DOMAIN_CATALOG() As String
            Get
                Try 
                    Return CType(Me(Me.tableA_COLUMNS.DOMAIN_CATALOGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DOMAIN_CATALOG' de la tabla 'A_COLUMNS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableA_COLUMNS.DOMAIN_CATALOGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DOMAIN_SCHEMA() As String
            Get
                Try 
                    Return CType(Me(Me.tableA_COLUMNS.DOMAIN_SCHEMAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DOMAIN_SCHEMA' de la tabla 'A_COLUMNS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableA_COLUMNS.DOMAIN_SCHEMAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DOMAIN_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableA_COLUMNS.DOMAIN_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DOMAIN_NAME' de la tabla 'A_COLUMNS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableA_COLUMNS.DOMAIN_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property IS_IDENTITY() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableA_COLUMNS.IS_IDENTITYColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IS_IDENTITY' de la tabla 'A_COLUMNS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableA_COLUMNS.IS_IDENTITYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsTABLE_CATALOGNull() As Boolean
            Return Me.IsNull(Me.tableA_COLUMNS.TABLE_CATALOGColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetTABLE_CATALOGNull()
            Me(Me.tableA_COLUMNS.TABLE_CATALOGColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsTABLE_SCHEMANull() As Boolean
            Return Me.IsNull(Me.tableA_COLUMNS.TABLE_SCHEMAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetTABLE_SCHEMANull()
            Me(Me.tableA_COLUMNS.TABLE_SCHEMAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsCOLUMN_NAMENull() As Boolean
            Return Me.IsNull(Me.tableA_COLUMNS.COLUMN_NAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetCOLUMN_NAMENull()
            Me(Me.tableA_COLUMNS.COLUMN_NAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsORDINAL_POSITIONNull() As Boolean
            Return Me.IsNull(Me.tableA_COLUMNS.ORDINAL_POSITIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetORDINAL_POSITIONNull()
            Me(Me.tableA_COLUMNS.ORDINAL_POSITIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsCOLUMN_DEFAULTNull() As Boolean
            Return Me.IsNull(Me.tableA_COLUMNS.COLUMN_DEFAULTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetCOLUMN_DEFAULTNull()
            Me(Me.tableA_COLUMNS.COLUMN_DEFAULTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsIS_NULLABLENull() As Boolean
            Return Me.IsNull(Me.tableA_COLUMNS.IS_NULLABLEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetIS_NULLABLENull()
            Me(Me.tableA_COLUMNS.IS_NULLABLEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsDATA_TYPENull() As Boolean
            Return Me.IsNull(Me.tableA_COLUMNS.DATA_TYPEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetDATA_TYPENull()
            Me(Me.tableA_COLUMNS.DATA_TYPEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsCHARACTER_MAXIMUM_LENGTHNull() As Boolean
            Return Me.IsNull(Me.tableA_COLUMNS.CHARACTER_MAXIMUM_LENGTHColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetCHARACTER_MAXIMUM_LENGTHNull()
            Me(Me.tableA_COLUMNS.CHARACTER_MAXIMUM_LENGTHColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsCHARACTER_OCTET_LENGTHNull() As Boolean
            Return Me.IsNull(Me.tableA_COLUMNS.CHARACTER_OCTET_LENGTHColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetCHARACTER_OCTET_LENGTHNull()
            Me(Me.tableA_COLUMNS.CHARACTER_OCTET_LENGTHColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsNUMERIC_PRECISIONNull() As Boolean
            Return Me.IsNull(Me.tableA_COLUMNS.NUMERIC_PRECISIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetNUMERIC_PRECISIONNull()
            Me(Me.tableA_COLUMNS.NUMERIC_PRECISIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsNUMERIC_PRECISION_RADIXNull() As Boolean
            Return Me.IsNull(Me.tableA_COLUMNS.NUMERIC_PRECISION_RADIXColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetNUMERIC_PRECISION_RADIXNull()
            Me(Me.tableA_COLUMNS.NUMERIC_PRECISION_RADIXColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsNUMERIC_SCALENull() As Boolean
            Return Me.IsNull(Me.tableA_COLUMNS.NUMERIC_SCALEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetNUMERIC_SCALENull()
            Me(Me.tableA_COLUMNS.NUMERIC_SCALEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsDATETIME_PRECISIONNull() As Boolean
            Return Me.IsNull(Me.tableA_COLUMNS.DATETIME_PRECISIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetDATETIME_PRECISIONNull()
            Me(Me.tableA_COLUMNS.DATETIME_PRECISIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsCHARACTER_SET_CATALOGNull() As Boolean
            Return Me.IsNull(Me.tableA_COLUMNS.CHARACTER_SET_CATALOGColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetCHARACTER_SET_CATALOGNull()
            Me(Me.tableA_COLUMNS.CHARACTER_SET_CATALOGColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsCHARACTER_SET_SCHEMANull() As Boolean
            Return Me.IsNull(Me.tableA_COLUMNS.CHARACTER_SET_SCHEMAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetCHARACTER_SET_SCHEMANull()
            Me(Me.tableA_COLUMNS.CHARACTER_SET_SCHEMAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsCHARACTER_SET_NAMENull() As Boolean
            Return Me.IsNull(Me.tableA_COLUMNS.CHARACTER_SET_NAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetCHARACTER_SET_NAMENull()
            Me(Me.tableA_COLUMNS.CHARACTER_SET_NAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsCOLLATION_CATALOGNull() As Boolean
            Return Me.IsNull(Me.tableA_COLUMNS.COLLATION_CATALOGColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetCOLLATION_CATALOGNull()
            Me(Me.tableA_COLUMNS.COLLATION_CATALOGColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsCOLLATION_SCHEMANull() As Boolean
            Return Me.IsNull(Me.tableA_COLUMNS.COLLATION_SCHEMAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetCOLLATION_SCHEMANull()
            Me(Me.tableA_COLUMNS.COLLATION_SCHEMAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsCOLLATION_NAMENull() As Boolean
            Return Me.IsNull(Me.tableA_COLUMNS.COLLATION_NAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetCOLLATION_NAMENull()
            Me(Me.tableA_COLUMNS.COLLATION_NAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsDOMAIN_CATALOGNull() As Boolean
            Return Me.IsNull(Me.tableA_COLUMNS.DOMAIN_CATALOGColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetDOMAIN_CATALOGNull()
            Me(Me.tableA_COLUMNS.DOMAIN_CATALOGColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsDOMAIN_SCHEMANull() As Boolean
            Return Me.IsNull(Me.tableA_COLUMNS.DOMAIN_SCHEMAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetDOMAIN_SCHEMANull()
            Me(Me.tableA_COLUMNS.DOMAIN_SCHEMAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsDOMAIN_NAMENull() As Boolean
            Return Me.IsNull(Me.tableA_COLUMNS.DOMAIN_NAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetDOMAIN_NAMENull()
            Me(Me.tableA_COLUMNS.DOMAIN_NAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsIS_IDENTITYNull() As Boolean
            Return Me.IsNull(Me.tableA_COLUMNS.IS_IDENTITYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetIS_IDENTITYNull()
            Me(Me.tableA_COLUMNS.IS_IDENTITYColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class A_CONSTRAINTSRow
        Inherits Global.System.Data.DataRow
        
        Private tableA_CONSTRAINTS As A_CONSTRAINTSDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableA_CONSTRAINTS = CType(Me.Table,A_CONSTRAINTSDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CONSTRAINT_CATALOG() As String
            Get
                Try 
                    Return CType(Me(Me.tableA_CONSTRAINTS.CONSTRAINT_CATALOGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CONSTRAINT_CATALOG' de la tabla 'A_CONSTRAINTS' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableA_CONSTRAINTS.CONSTRAINT_CATALOGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CONSTRAINT_SCHEMA() As String
            Get
                Try 
                    Return CType(Me(Me.tableA_CONSTRAINTS.CONSTRAINT_SCHEMAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CONSTRAINT_SCHEMA' de la tabla 'A_CONSTRAINTS' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableA_CONSTRAINTS.CONSTRAINT_SCHEMAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CONSTRAINT_NAME() As String
            Get
                Return CType(Me(Me.tableA_CONSTRAINTS.CONSTRAINT_NAMEColumn),String)
            End Get
            Set
                Me(Me.tableA_CONSTRAINTS.CONSTRAINT_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TABLE_CATALOG() As String
            Get
                Try 
                    Return CType(Me(Me.tableA_CONSTRAINTS.TABLE_CATALOGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TABLE_CATALOG' de la tabla 'A_CONSTRAINTS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableA_CONSTRAINTS.TABLE_CATALOGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TABLE_SCHEMA() As String
            Get
                Try 
                    Return CType(Me(Me.tableA_CONSTRAINTS.TABLE_SCHEMAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TABLE_SCHEMA' de la tabla 'A_CONSTRAINTS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableA_CONSTRAINTS.TABLE_SCHEMAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TABLE_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableA_CONSTRAINTS.TABLE_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TABLE_NAME' de la tabla 'A_CONSTRAINTS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableA_CONSTRAINTS.TABLE_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CONSTRAINT_TYPE() As String
            Get
                Try 
                    Return CType(Me(Me.tableA_CONSTRAINTS.CONSTRAINT_TYPEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CONSTRAINT_TYPE' de la tabla 'A_CONSTRAINTS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableA_CONSTRAINTS.CONSTRAINT_TYPEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property IS_DEFERRABLE() As String
            Get
                Try 
                    Return CType(Me(Me.tableA_CONSTRAINTS.IS_DEFERRABLEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IS_DEFERRABLE' de la tabla 'A_CONSTRAINTS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableA_CONSTRAINTS.IS_DEFERRABLEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property INITIALLY_DEFERRED() As String
            Get
                Try 
                    Return CType(Me(Me.tableA_CONSTRAINTS.INITIALLY_DEFERREDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'INITIALLY_DEFERRED' de la tabla 'A_CONSTRAINTS' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableA_CONSTRAINTS.INITIALLY_DEFERREDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TABLE2_CATALOG() As String
            Get
                Try 
                    Return CType(Me(Me.tableA_CONSTRAINTS.TABLE2_CATALOGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TABLE2_CATALOG' de la tabla 'A_CONSTRAINTS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableA_CONSTRAINTS.TABLE2_CATALOGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TABLE2_SCHEMA() As String
            Get
                Try 
                    Return CType(Me(Me.tableA_CONSTRAINTS.TABLE2_SCHEMAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TABLE2_SCHEMA' de la tabla 'A_CONSTRAINTS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableA_CONSTRAINTS.TABLE2_SCHEMAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TABLE2_NAME() As String
            Get
                Return CType(Me(Me.tableA_CONSTRAINTS.TABLE2_NAMEColumn),String)
            End Get
            Set
                Me(Me.tableA_CONSTRAINTS.TABLE2_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property COLUMN_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableA_CONSTRAINTS.COLUMN_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'COLUMN_NAME' de la tabla 'A_CONSTRAINTS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableA_CONSTRAINTS.COLUMN_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ORDINAL_POSITION() As Integer
            Get
                Return CType(Me(Me.tableA_CONSTRAINTS.ORDINAL_POSITIONColumn),Integer)
            End Get
            Set
                Me(Me.tableA_CONSTRAINTS.ORDINAL_POSITIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsCONSTRAINT_CATALOGNull() As Boolean
            Return Me.IsNull(Me.tableA_CONSTRAINTS.CONSTRAINT_CATALOGColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetCONSTRAINT_CATALOGNull()
            Me(Me.tableA_CONSTRAINTS.CONSTRAINT_CATALOGColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsCONSTRAINT_SCHEMANull() As Boolean
            Return Me.IsNull(Me.tableA_CONSTRAINTS.CONSTRAINT_SCHEMAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetCONSTRAINT_SCHEMANull()
            Me(Me.tableA_CONSTRAINTS.CONSTRAINT_SCHEMAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsTABLE_CATALOGNull() As Boolean
            Return Me.IsNull(Me.tableA_CONSTRAINTS.TABLE_CATALOGColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetTABLE_CATALOGNull()
            Me(Me.tableA_CONSTRAINTS.TABLE_CATALOGColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsTABLE_SCHEMANull() As Boolean
            Return Me.IsNull(Me.tableA_CONSTRAINTS.TABLE_SCHEMAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetTABLE_SCHEMANull()
            Me(Me.tableA_CONSTRAINTS.TABLE_SCHEMAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsTABLE_NAMENull() As Boolean
            Return Me.IsNull(Me.tableA_CONSTRAINTS.TABLE_NAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetTABLE_NAMENull()
            Me(Me.tableA_CONSTRAINTS.TABLE_NAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsCONSTRAINT_TYPENull() As Boolean
            Return Me.IsNull(Me.tableA_CONSTRAINTS.CONSTRAINT_TYPEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetCONSTRAINT_TYPENull()
            Me(Me.tableA_CONSTRAINTS.CONSTRAINT_TYPEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsIS_DEFERRABLENull() As Boolean
            Return Me.IsNull(Me.tableA_CONSTRAINTS.IS_DEFERRABLEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetIS_DEFERRABLENull()
            Me(Me.tableA_CONSTRAINTS.IS_DEFERRABLEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsINITIALLY_DEFERREDNull() As Boolean
            Return Me.IsNull(Me.tableA_CONSTRAINTS.INITIALLY_DEFERREDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetINITIALLY_DEFERREDNull()
            Me(Me.tableA_CONSTRAINTS.INITIALLY_DEFERREDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsTABLE2_CATALOGNull() As Boolean
            Return Me.IsNull(Me.tableA_CONSTRAINTS.TABLE2_CATALOGColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetTABLE2_CATALOGNull()
            Me(Me.tableA_CONSTRAINTS.TABLE2_CATALOGColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsTABLE2_SCHEMANull() As Boolean
            Return Me.IsNull(Me.tableA_CONSTRAINTS.TABLE2_SCHEMAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetTABLE2_SCHEMANull()
            Me(Me.tableA_CONSTRAINTS.TABLE2_SCHEMAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsCOLUMN_NAMENull() As Boolean
            Return Me.IsNull(Me.tableA_CONSTRAINTS.COLUMN_NAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetCOLUMN_NAMENull()
            Me(Me.tableA_CONSTRAINTS.COLUMN_NAMEColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Class A_COLUMNSRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As A_COLUMNSRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New(ByVal row As A_COLUMNSRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Row() As A_COLUMNSRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Class A_CONSTRAINTSRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As A_CONSTRAINTSRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New(ByVal row As A_CONSTRAINTSRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Row() As A_CONSTRAINTSRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
