Option Strict Off
Option Explicit On

Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BI_PARAMETROS_CATALOGODataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_PARAMETROS_CATALOGORow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddBI_PARAMETROS_CATALOGORow(ByVal ID_PARAMETRO_CATALOGO As Integer, ByVal parentBI_CATALOGOSRowByFK_BI_CATALOGOS_BI_PARAMETROS_CATALOGO As BI_CATALOGOSRow, ByVal ID_OBJETO_LOV As Integer, ByVal NOMBRE As String, ByVal NOMBRE2 As String, ByVal NUM_VALORES As Integer, ByVal MOSTRAR_LOV As Boolean) As BI_PARAMETROS_CATALOGORow
            Dim rowBI_PARAMETROS_CATALOGORow As BI_PARAMETROS_CATALOGORow = CType(Me.NewRow,BI_PARAMETROS_CATALOGORow)
            Dim columnValuesArray() As Object = New Object() {ID_PARAMETRO_CATALOGO, Nothing, ID_OBJETO_LOV, NOMBRE, NOMBRE2, NUM_VALORES, MOSTRAR_LOV}
            If (Not (parentBI_CATALOGOSRowByFK_BI_CATALOGOS_BI_PARAMETROS_CATALOGO) Is Nothing) Then
                columnValuesArray(1) = parentBI_CATALOGOSRowByFK_BI_CATALOGOS_BI_PARAMETROS_CATALOGO(0)
            End If
            rowBI_PARAMETROS_CATALOGORow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBI_PARAMETROS_CATALOGORow)
            Return rowBI_PARAMETROS_CATALOGORow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByID_PARAMETRO_CATALOGO(ByVal ID_PARAMETRO_CATALOGO As Integer) As BI_PARAMETROS_CATALOGORow
            Return CType(Me.Rows.Find(New Object() {ID_PARAMETRO_CATALOGO}),BI_PARAMETROS_CATALOGORow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BI_PARAMETROS_CATALOGODataTable = CType(MyBase.Clone,BI_PARAMETROS_CATALOGODataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BI_PARAMETROS_CATALOGODataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID_PARAMETRO_CATALOGO = MyBase.Columns("ID_PARAMETRO_CATALOGO")
            Me.columnID_CATALOGO = MyBase.Columns("ID_CATALOGO")
            Me.columnID_OBJETO_LOV = MyBase.Columns("ID_OBJETO_LOV")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnNOMBRE2 = MyBase.Columns("NOMBRE2")
            Me.columnNUM_VALORES = MyBase.Columns("NUM_VALORES")
            Me.columnMOSTRAR_LOV = MyBase.Columns("MOSTRAR_LOV")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID_PARAMETRO_CATALOGO = New Global.System.Data.DataColumn("ID_PARAMETRO_CATALOGO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_PARAMETRO_CATALOGO)
            Me.columnID_CATALOGO = New Global.System.Data.DataColumn("ID_CATALOGO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_CATALOGO)
            Me.columnID_OBJETO_LOV = New Global.System.Data.DataColumn("ID_OBJETO_LOV", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_OBJETO_LOV)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnNOMBRE2 = New Global.System.Data.DataColumn("NOMBRE2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE2)
            Me.columnNUM_VALORES = New Global.System.Data.DataColumn("NUM_VALORES", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUM_VALORES)
            Me.columnMOSTRAR_LOV = New Global.System.Data.DataColumn("MOSTRAR_LOV", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMOSTRAR_LOV)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID_PARAMETRO_CATALOGO}, true))
            Me.columnID_PARAMETRO_CATALOGO.AllowDBNull = false
            Me.columnID_PARAMETRO_CATALOGO.Unique = true
            Me.columnNOMBRE.AllowDBNull = false
            Me.columnNOMBRE.DefaultValue = CType("",String)
            Me.columnNOMBRE.MaxLength = 100
            Me.columnNOMBRE2.AllowDBNull = false
            Me.columnNOMBRE2.DefaultValue = CType("",String)
            Me.columnNOMBRE2.MaxLength = 100
            Me.columnNUM_VALORES.AllowDBNull = false
            Me.columnNUM_VALORES.DefaultValue = CType(3,Integer)
            Me.columnMOSTRAR_LOV.AllowDBNull = false
            Me.columnMOSTRAR_LOV.DefaultValue = CType(true,Boolean)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewBI_PARAMETROS_CATALOGORow() As BI_PARAMETROS_CATALOGORow
            Return CType(Me.NewRow,BI_PARAMETROS_CATALOGORow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BI_PARAMETROS_CATALOGORow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BI_PARAMETROS_CATALOGORow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.BI_PARAMETROS_CATALOGORowChangedEvent) Is Nothing) Then
                RaiseEvent BI_PARAMETROS_CATALOGORowChanged(Me, New BI_PARAMETROS_CATALOGORowChangeEvent(CType(e.Row,BI_PARAMETROS_CATALOGORow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.BI_PARAMETROS_CATALOGORowChangingEvent) Is Nothing) Then
                RaiseEvent BI_PARAMETROS_CATALOGORowChanging(Me, New BI_PARAMETROS_CATALOGORowChangeEvent(CType(e.Row,BI_PARAMETROS_CATALOGORow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.BI_PARAMETROS_CATALOGORowDeletedEvent) Is Nothing) Then
                RaiseEvent BI_PARAMETROS_CATALOGORowDeleted(Me, New BI_PARAMETROS_CATALOGORowChangeEvent(CType(e.Row,BI_PARAMETROS_CATALOGORow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.BI_PARAMETROS_CATALOGORowDeletingEvent) Is Nothing) Then
                RaiseEvent BI_PARAMETROS_CATALOGORowDeleting(Me, New BI_PARAMETROS_CATALOGORowChangeEvent(CType(e.Row,BI_PARAMETROS_CATALOGORow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemoveBI_PARAMETROS_CATALOGORow(ByVal row As BI_PARAMETROS_CATALOGORow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsBingo = New dsBingo()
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
            attribute2.FixedValue = "BI_PARAMETROS_CATALOGODataTable"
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
    Partial Public Class BI_ACCIONESDataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_ACCIONESRow)
        
        Private columnID_ACCION As Global.System.Data.DataColumn
        
        Private columnID_CATALOGO As Global.System.Data.DataColumn
        
        Private columnNOMBRE As Global.System.Data.DataColumn
        
        Private columnPOSICION As Global.System.Data.DataColumn
        
        Private columnES_CARPETA As Global.System.Data.DataColumn
        
        Private columnCODIGO As Global.System.Data.DataColumn
        
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        
        Private columnDESCRIPCION_CORTA As Global.System.Data.DataColumn
        
        Private columnCODIGO_DELETE As Global.System.Data.DataColumn
        
        Private columnCODIGO_INSERT As Global.System.Data.DataColumn
        
        Private columnID_ACCION_PADRE As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "BI_ACCIONES"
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
        Public ReadOnly Property ID_ACCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_ACCION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ID_CATALOGOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_CATALOGO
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
        Public ReadOnly Property POSICIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPOSICION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ES_CARPETAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnES_CARPETA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property CODIGOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property DESCRIPCION_CORTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_CORTA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property CODIGO_DELETEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_DELETE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property CODIGO_INSERTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_INSERT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ID_ACCION_PADREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_ACCION_PADRE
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As BI_ACCIONESRow
            Get
                Return CType(Me.Rows(index),BI_ACCIONESRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_ACCIONESRowChanging As BI_ACCIONESRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_ACCIONESRowChanged As BI_ACCIONESRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_ACCIONESRowDeleting As BI_ACCIONESRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_ACCIONESRowDeleted As BI_ACCIONESRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddBI_ACCIONESRow(ByVal row As BI_ACCIONESRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddBI_ACCIONESRow( _
                    ByVal ID_ACCION As Integer,  _
                    ByVal parentBI_CATALOGOSRowByFK_BI_CATALOGOS_BI_ACCIONES As BI_CATALOGOSRow,  _
                    ByVal NOMBRE As String,  _
                    ByVal POSICION As Integer,  _
                    ByVal ES_CARPETA As Boolean,  _
                    ByVal CODIGO As String,  _
                    ByVal DESCRIPCION As String,  _
                    ByVal DESCRIPCION_CORTA As String,  _
                    ByVal CODIGO_DELETE As String,  _
                    ByVal CODIGO_INSERT As String,  _
                    ByVal parentBI_ACCIONESRowByFK_BI_ACCIONES_BI_ACCIONES As BI_ACCIONESRow) As BI_ACCIONESRow
            Dim rowBI_ACCIONESRow As BI_ACCIONESRow = CType(Me.NewRow,BI_ACCIONESRow)
            Dim columnValuesArray() As Object = New Object() {ID_ACCION, Nothing, NOMBRE, POSICION, ES_CARPETA, CODIGO, DESCRIPCION, DESCRIPCION_CORTA, CODIGO_DELETE, CODIGO_INSERT, Nothing}
            If (Not (parentBI_CATALOGOSRowByFK_BI_CATALOGOS_BI_ACCIONES) Is Nothing) Then
                columnValuesArray(1) = parentBI_CATALOGOSRowByFK_BI_CATALOGOS_BI_ACCIONES(0)
            End If
            If (Not (parentBI_ACCIONESRowByFK_BI_ACCIONES_BI_ACCIONES) Is Nothing) Then
                columnValuesArray(10) = parentBI_ACCIONESRowByFK_BI_ACCIONES_BI_ACCIONES(0)
            End If
            rowBI_ACCIONESRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBI_ACCIONESRow)
            Return rowBI_ACCIONESRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByID_ACCION(ByVal ID_ACCION As Integer) As BI_ACCIONESRow
            Return CType(Me.Rows.Find(New Object() {ID_ACCION}),BI_ACCIONESRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BI_ACCIONESDataTable = CType(MyBase.Clone,BI_ACCIONESDataTable)
            cln.InitVars
            Return cln
        End Function
        
    End Class
    
End Class
