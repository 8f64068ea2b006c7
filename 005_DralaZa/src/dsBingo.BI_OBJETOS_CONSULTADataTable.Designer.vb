Option Strict Off
Option Explicit On

Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BI_CONSULTASDataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_CONSULTASRow)
        
        Private columnID_CONSULTA As Global.System.Data.DataColumn
        
        Private columnID_PANEL As Global.System.Data.DataColumn
        
        Private columnNOMBRE As Global.System.Data.DataColumn
        
        Private columnPOSICION As Global.System.Data.DataColumn
        
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        
        Private columnAUTONOMBRE As Global.System.Data.DataColumn
        
        Private columnFILTRO_POSTCONSULTA As Global.System.Data.DataColumn
        
        Private columnTIENE_FILTRO_POSTCONSULTA As Global.System.Data.DataColumn
        
        Private columnMOSTRAR_TODOS As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_CONSULTASRowDeleting As BI_CONSULTASRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_CONSULTASRowDeleted As BI_CONSULTASRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddBI_CONSULTASRow(ByVal row As BI_CONSULTASRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddBI_CONSULTASRow( _
                    ByVal ID_CONSULTA As Integer,  _
                    ByVal parentBI_PANELESRowByFK_BI_PANELES_BI_CONSULTAS As BI_PANELESRow,  _
                    ByVal NOMBRE As String,  _
                    ByVal POSICION As Integer,  _
                    ByVal DESCRIPCION As String,  _
                    ByVal AUTONOMBRE As Boolean,  _
                    ByVal FILTRO_POSTCONSULTA As String,  _
                    ByVal TIENE_FILTRO_POSTCONSULTA As Boolean,  _
                    ByVal MOSTRAR_TODOS As Boolean) As BI_CONSULTASRow
            Dim rowBI_CONSULTASRow As BI_CONSULTASRow = CType(Me.NewRow,BI_CONSULTASRow)
            Dim columnValuesArray() As Object = New Object() {ID_CONSULTA, Nothing, NOMBRE, POSICION, DESCRIPCION, AUTONOMBRE, FILTRO_POSTCONSULTA, TIENE_FILTRO_POSTCONSULTA, MOSTRAR_TODOS}
            If (Not (parentBI_PANELESRowByFK_BI_PANELES_BI_CONSULTAS) Is Nothing) Then
                columnValuesArray(1) = parentBI_PANELESRowByFK_BI_PANELES_BI_CONSULTAS(0)
            End If
            rowBI_CONSULTASRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBI_CONSULTASRow)
            Return rowBI_CONSULTASRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByID_CONSULTA(ByVal ID_CONSULTA As Integer) As BI_CONSULTASRow
            Return CType(Me.Rows.Find(New Object() {ID_CONSULTA}),BI_CONSULTASRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BI_CONSULTASDataTable = CType(MyBase.Clone,BI_CONSULTASDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BI_CONSULTASDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID_CONSULTA = MyBase.Columns("ID_CONSULTA")
            Me.columnID_PANEL = MyBase.Columns("ID_PANEL")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnPOSICION = MyBase.Columns("POSICION")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnAUTONOMBRE = MyBase.Columns("AUTONOMBRE")
            Me.columnFILTRO_POSTCONSULTA = MyBase.Columns("FILTRO_POSTCONSULTA")
            Me.columnTIENE_FILTRO_POSTCONSULTA = MyBase.Columns("TIENE_FILTRO_POSTCONSULTA")
            Me.columnMOSTRAR_TODOS = MyBase.Columns("MOSTRAR_TODOS")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID_CONSULTA = New Global.System.Data.DataColumn("ID_CONSULTA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_CONSULTA)
            Me.columnID_PANEL = New Global.System.Data.DataColumn("ID_PANEL", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_PANEL)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnPOSICION = New Global.System.Data.DataColumn("POSICION", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOSICION)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnAUTONOMBRE = New Global.System.Data.DataColumn("AUTONOMBRE", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAUTONOMBRE)
            Me.columnFILTRO_POSTCONSULTA = New Global.System.Data.DataColumn("FILTRO_POSTCONSULTA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFILTRO_POSTCONSULTA)
            Me.columnTIENE_FILTRO_POSTCONSULTA = New Global.System.Data.DataColumn("TIENE_FILTRO_POSTCONSULTA", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIENE_FILTRO_POSTCONSULTA)
            Me.columnMOSTRAR_TODOS = New Global.System.Data.DataColumn("MOSTRAR_TODOS", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMOSTRAR_TODOS)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID_CONSULTA}, true))
            Me.columnID_CONSULTA.AllowDBNull = false
            Me.columnID_CONSULTA.Unique = true
            Me.columnNOMBRE.AllowDBNull = false
            Me.columnNOMBRE.DefaultValue = CType("",String)
            Me.columnNOMBRE.MaxLength = 100
            Me.columnPOSICION.AllowDBNull = false
            Me.columnPOSICION.DefaultValue = CType(-1,Integer)
            Me.columnDESCRIPCION.AllowDBNull = false
            Me.columnDESCRIPCION.DefaultValue = CType("",String)
            Me.columnDESCRIPCION.MaxLength = 1000
            Me.columnAUTONOMBRE.AllowDBNull = false
            Me.columnAUTONOMBRE.DefaultValue = CType(true,Boolean)
            Me.columnFILTRO_POSTCONSULTA.AllowDBNull = false
            Me.columnFILTRO_POSTCONSULTA.DefaultValue = CType("",String)
            Me.columnFILTRO_POSTCONSULTA.MaxLength = 500
            Me.columnTIENE_FILTRO_POSTCONSULTA.AllowDBNull = false
            Me.columnTIENE_FILTRO_POSTCONSULTA.DefaultValue = CType(false,Boolean)
            Me.columnMOSTRAR_TODOS.AllowDBNull = false
            Me.columnMOSTRAR_TODOS.DefaultValue = CType(false,Boolean)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewBI_CONSULTASRow() As BI_CONSULTASRow
            Return CType(Me.NewRow,BI_CONSULTASRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BI_CONSULTASRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BI_CONSULTASRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.BI_CONSULTASRowChangedEvent) Is Nothing) Then
                RaiseEvent BI_CONSULTASRowChanged(Me, New BI_CONSULTASRowChangeEvent(CType(e.Row,BI_CONSULTASRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.BI_CONSULTASRowChangingEvent) Is Nothing) Then
                RaiseEvent BI_CONSULTASRowChanging(Me, New BI_CONSULTASRowChangeEvent(CType(e.Row,BI_CONSULTASRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.BI_CONSULTASRowDeletedEvent) Is Nothing) Then
                RaiseEvent BI_CONSULTASRowDeleted(Me, New BI_CONSULTASRowChangeEvent(CType(e.Row,BI_CONSULTASRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.BI_CONSULTASRowDeletingEvent) Is Nothing) Then
                RaiseEvent BI_CONSULTASRowDeleting(Me, New BI_CONSULTASRowChangeEvent(CType(e.Row,BI_CONSULTASRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemoveBI_CONSULTASRow(ByVal row As BI_CONSULTASRow)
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
            attribute2.FixedValue = "BI_CONSULTASDataTable"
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
    Partial Public Class BI_OBJETOS_CONSULTADataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_OBJETOS_CONSULTARow)
        
        Private columnID_OBJETO_CONSULTA As Global.System.Data.DataColumn
        
        Private columnID_CONSULTA As Global.System.Data.DataColumn
        
        Private columnID_CONSULTA_ASOCIADA As Global.System.Data.DataColumn
        
        Private columnID_OBJETO_CONSULTA_ASOCIADA As Global.System.Data.DataColumn
        
        Private columnID_OBJETO As Global.System.Data.DataColumn
        
        Private columnNOMBRE As Global.System.Data.DataColumn
        
        Private columnPOSICION As Global.System.Data.DataColumn
        
        Private columnES_FORMULA As Global.System.Data.DataColumn
        
        Private columnFORMULA As Global.System.Data.DataColumn
        
        Private columnANCHO_COLUMNA As Global.System.Data.DataColumn
        
        Private columnVISIBLE As Global.System.Data.DataColumn
        
        Private columnAUTO_FORMAT As Global.System.Data.DataColumn
        
        Private columnCOLOR_FONDO As Global.System.Data.DataColumn
        
        Private columnCOLOR_LETRA As Global.System.Data.DataColumn
        
        Private columnFORMATO As Global.System.Data.DataColumn
        
        Private columnTEXTO_VALOR_NULO As Global.System.Data.DataColumn
        
        Private columnCOLOR_FONDO_SELECCION As Global.System.Data.DataColumn
        
        Private columnCOLOR_LETRA_SELECCION As Global.System.Data.DataColumn
        
        Private columnAJUSTAR_TEXTO As Global.System.Data.DataColumn
        
        Private columnFUENTE As Global.System.Data.DataColumn
        
        Private columnESTILO_FUENTE As Global.System.Data.DataColumn
        
        Private columnTAMANYO_FUENTE As Global.System.Data.DataColumn
        
        Private columnALINEACION As Global.System.Data.DataColumn
        
        Private columnAUTONOMBRE As Global.System.Data.DataColumn
        
        Private columnAUTODESCRIPCION As Global.System.Data.DataColumn
        
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        
        Private columnFILTRAR_OBJETO As Global.System.Data.DataColumn
        
        Private columnPIVOTAR As Global.System.Data.DataColumn
        
        Private columnTRATAR_COMO_DIMENSION As Global.System.Data.DataColumn
        
        Private columnES_DATAINPUT As Global.System.Data.DataColumn
        
        Private columnTIPO_DATAINPUT As Global.System.Data.DataColumn
        
        Private columnLOV_DATAINPUT As Global.System.Data.DataColumn
        
        Private columnVISIBLE_MAXIMIZADO As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "BI_OBJETOS_CONSULTA"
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
        Public ReadOnly Property ID_OBJETO_CONSULTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_OBJETO_CONSULTA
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
        Public ReadOnly Property ID_CONSULTA_ASOCIADAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_CONSULTA_ASOCIADA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ID_OBJETO_CONSULTA_ASOCIADAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_OBJETO_CONSULTA_ASOCIADA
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
        Public ReadOnly Property POSICIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPOSICION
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ANCHO_COLUMNAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnANCHO_COLUMNA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property VISIBLEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVISIBLE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property AUTO_FORMATColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAUTO_FORMAT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property COLOR_FONDOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOLOR_FONDO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property COLOR_LETRAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOLOR_LETRA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property FORMATOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFORMATO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TEXTO_VALOR_NULOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTEXTO_VALOR_NULO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property COLOR_FONDO_SELECCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOLOR_FONDO_SELECCION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property COLOR_LETRA_SELECCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOLOR_LETRA_SELECCION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property AJUSTAR_TEXTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAJUSTAR_TEXTO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property FUENTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFUENTE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ESTILO_FUENTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnESTILO_FUENTE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TAMANYO_FUENTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTAMANYO_FUENTE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ALINEACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALINEACION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property AUTONOMBREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAUTONOMBRE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property AUTODESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAUTODESCRIPCION
            End Get
        End Property
        
    End Class
    
End Class
