Option Strict Off
Option Explicit On

Partial Public Class dsBingoExcel
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BIE_FILTROSDataTable
        Inherits Global.System.Data.TypedTableBase(Of BIE_FILTROSRow)
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BIE_FILTROSRowChanged As BIE_FILTROSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BIE_FILTROSRowDeleting As BIE_FILTROSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BIE_FILTROSRowDeleted As BIE_FILTROSRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddBIE_FILTROSRow(ByVal row As BIE_FILTROSRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddBIE_FILTROSRow( _
                    ByVal parentBIE_CONSULTASRowByFK_BIE_CONSULTAS_BIE_FILTROS As BIE_CONSULTASRow,  _
                    ByVal NOMBRE As String,  _
                    ByVal TIPO_UNION As String,  _
                    ByVal parentBIE_FILTROSRowByBIE_FILTROS_BIE_FILTROS As BIE_FILTROSRow,  _
                    ByVal AUTONOMBRE As String,  _
                    ByVal ID_OBJETO As Integer,  _
                    ByVal OPERADOR As String,  _
                    ByVal OPERANDO_LOV As String,  _
                    ByVal OPERANDO_CHAR As String,  _
                    ByVal OPERANDO_INT As Integer,  _
                    ByVal OPERANDO_DEC As Single,  _
                    ByVal ARRASTRAR_FILTRO As Boolean,  _
                    ByVal FILTRO_EXPLORACION As Boolean,  _
                    ByVal FILTRO_PARAMETRO As Boolean,  _
                    ByVal NOMBRE_PARAMETRO As String,  _
                    ByVal ACTIVO As Boolean,  _
                    ByVal parentBIE_COLUMNASRowByBIE_COLUMNAS_BIE_FILTROS As BIE_COLUMNASRow) As BIE_FILTROSRow
            Dim rowBIE_FILTROSRow As BIE_FILTROSRow = CType(Me.NewRow,BIE_FILTROSRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Nothing, NOMBRE, TIPO_UNION, Nothing, AUTONOMBRE, ID_OBJETO, OPERADOR, OPERANDO_LOV, OPERANDO_CHAR, OPERANDO_INT, OPERANDO_DEC, ARRASTRAR_FILTRO, FILTRO_EXPLORACION, FILTRO_PARAMETRO, NOMBRE_PARAMETRO, ACTIVO, Nothing}
            If (Not (parentBIE_CONSULTASRowByFK_BIE_CONSULTAS_BIE_FILTROS) Is Nothing) Then
                columnValuesArray(1) = parentBIE_CONSULTASRowByFK_BIE_CONSULTAS_BIE_FILTROS(0)
            End If
            If (Not (parentBIE_FILTROSRowByBIE_FILTROS_BIE_FILTROS) Is Nothing) Then
                columnValuesArray(4) = parentBIE_FILTROSRowByBIE_FILTROS_BIE_FILTROS(0)
            End If
            If (Not (parentBIE_COLUMNASRowByBIE_COLUMNAS_BIE_FILTROS) Is Nothing) Then
                columnValuesArray(17) = parentBIE_COLUMNASRowByBIE_COLUMNAS_BIE_FILTROS(0)
            End If
            rowBIE_FILTROSRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBIE_FILTROSRow)
            Return rowBIE_FILTROSRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByID_FILTRO(ByVal ID_FILTRO As Integer) As BIE_FILTROSRow
            Return CType(Me.Rows.Find(New Object() {ID_FILTRO}),BIE_FILTROSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BIE_FILTROSDataTable = CType(MyBase.Clone,BIE_FILTROSDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BIE_FILTROSDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID_FILTRO = MyBase.Columns("ID_FILTRO")
            Me.columnID_CONSULTA = MyBase.Columns("ID_CONSULTA")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnTIPO_UNION = MyBase.Columns("TIPO_UNION")
            Me.columnID_PADRE = MyBase.Columns("ID_PADRE")
            Me.columnAUTONOMBRE = MyBase.Columns("AUTONOMBRE")
            Me.columnID_OBJETO = MyBase.Columns("ID_OBJETO")
            Me.columnOPERADOR = MyBase.Columns("OPERADOR")
            Me.columnOPERANDO_LOV = MyBase.Columns("OPERANDO_LOV")
            Me.columnOPERANDO_CHAR = MyBase.Columns("OPERANDO_CHAR")
            Me.columnOPERANDO_INT = MyBase.Columns("OPERANDO_INT")
            Me.columnOPERANDO_DEC = MyBase.Columns("OPERANDO_DEC")
            Me.columnARRASTRAR_FILTRO = MyBase.Columns("ARRASTRAR_FILTRO")
            Me.columnFILTRO_EXPLORACION = MyBase.Columns("FILTRO_EXPLORACION")
            Me.columnFILTRO_PARAMETRO = MyBase.Columns("FILTRO_PARAMETRO")
            Me.columnNOMBRE_PARAMETRO = MyBase.Columns("NOMBRE_PARAMETRO")
            Me.columnACTIVO = MyBase.Columns("ACTIVO")
            Me.columnID_COLUMNA = MyBase.Columns("ID_COLUMNA")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID_FILTRO = New Global.System.Data.DataColumn("ID_FILTRO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_FILTRO)
            Me.columnID_CONSULTA = New Global.System.Data.DataColumn("ID_CONSULTA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_CONSULTA)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnTIPO_UNION = New Global.System.Data.DataColumn("TIPO_UNION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_UNION)
            Me.columnID_PADRE = New Global.System.Data.DataColumn("ID_PADRE", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_PADRE)
            Me.columnAUTONOMBRE = New Global.System.Data.DataColumn("AUTONOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAUTONOMBRE)
            Me.columnID_OBJETO = New Global.System.Data.DataColumn("ID_OBJETO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_OBJETO)
            Me.columnOPERADOR = New Global.System.Data.DataColumn("OPERADOR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOPERADOR)
            Me.columnOPERANDO_LOV = New Global.System.Data.DataColumn("OPERANDO_LOV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOPERANDO_LOV)
            Me.columnOPERANDO_CHAR = New Global.System.Data.DataColumn("OPERANDO_CHAR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOPERANDO_CHAR)
            Me.columnOPERANDO_INT = New Global.System.Data.DataColumn("OPERANDO_INT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOPERANDO_INT)
            Me.columnOPERANDO_DEC = New Global.System.Data.DataColumn("OPERANDO_DEC", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOPERANDO_DEC)
            Me.columnARRASTRAR_FILTRO = New Global.System.Data.DataColumn("ARRASTRAR_FILTRO", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnARRASTRAR_FILTRO)
            Me.columnFILTRO_EXPLORACION = New Global.System.Data.DataColumn("FILTRO_EXPLORACION", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFILTRO_EXPLORACION)
            Me.columnFILTRO_PARAMETRO = New Global.System.Data.DataColumn("FILTRO_PARAMETRO", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFILTRO_PARAMETRO)
            Me.columnNOMBRE_PARAMETRO = New Global.System.Data.DataColumn("NOMBRE_PARAMETRO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE_PARAMETRO)
            Me.columnACTIVO = New Global.System.Data.DataColumn("ACTIVO", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnACTIVO)
            Me.columnID_COLUMNA = New Global.System.Data.DataColumn("ID_COLUMNA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_COLUMNA)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID_FILTRO}, true))
            Me.columnID_FILTRO.AutoIncrement = true
            Me.columnID_FILTRO.AutoIncrementSeed = 1
            Me.columnID_FILTRO.AllowDBNull = false
            Me.columnID_FILTRO.Unique = true
            Me.columnACTIVO.DefaultValue = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewBIE_FILTROSRow() As BIE_FILTROSRow
            Return CType(Me.NewRow,BIE_FILTROSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BIE_FILTROSRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BIE_FILTROSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent BIE_FILTROSRowChanged(Me, New BIE_FILTROSRowChangeEvent(CType(e.Row,BIE_FILTROSRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent BIE_FILTROSRowChanging(Me, New BIE_FILTROSRowChangeEvent(CType(e.Row,BIE_FILTROSRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent BIE_FILTROSRowDeleted(Me, New BIE_FILTROSRowChangeEvent(CType(e.Row,BIE_FILTROSRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent BIE_FILTROSRowDeleting(Me, New BIE_FILTROSRowChangeEvent(CType(e.Row,BIE_FILTROSRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemoveBIE_FILTROSRow(ByVal row As BIE_FILTROSRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsBingoExcel = New dsBingoExcel()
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
            attribute2.FixedValue = "BIE_FILTROSDataTable"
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
    Partial Public Class BIE_PARAMETROSDataTable
        Inherits Global.System.Data.TypedTableBase(Of BIE_PARAMETROSRow)
        
        Private columnID_PARAMETRO_EXCEL As Global.System.Data.DataColumn
        
        Private columnID_CONSULTA As Global.System.Data.DataColumn
        
        Private columnID_PARAMETRO As Global.System.Data.DataColumn
        
        Private columnCAMPO As Global.System.Data.DataColumn
        
        Private columnVALOR_CONSTANTE As Global.System.Data.DataColumn
        
        Private columnES_CONSTANTE As Global.System.Data.DataColumn
        
        Private columnTIPO_ACCION As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "BIE_PARAMETROS"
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
        Public ReadOnly Property ID_PARAMETRO_EXCELColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_PARAMETRO_EXCEL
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
        Public ReadOnly Property ID_PARAMETROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_PARAMETRO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property CAMPOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCAMPO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property VALOR_CONSTANTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVALOR_CONSTANTE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ES_CONSTANTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnES_CONSTANTE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TIPO_ACCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_ACCION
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As BIE_PARAMETROSRow
            Get
                Return CType(Me.Rows(index),BIE_PARAMETROSRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BIE_PARAMETROSRowChanging As BIE_PARAMETROSRowChangeEventHandler
        
    End Class
    
End Class
