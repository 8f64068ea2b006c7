Option Strict Off
Option Explicit On

Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BI_CAMPOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_CAMPOSRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddBI_CAMPOSRow(ByVal row As BI_CAMPOSRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddBI_CAMPOSRow(ByVal ID_CAMPO As Integer, ByVal parentBI_TABLASRowByFK_BI_TABLAS_BI_CAMPOS As BI_TABLASRow, ByVal ID_TECNOLOGIA_TIPO_DATO As Integer, ByVal ID_TIPO_DATO As Integer, ByVal NOMBRE As String, ByVal POSICION As Integer, ByVal CHAR_LONGITUD As Integer, ByVal PRECISION As Integer, ByVal ESCALA As Integer, ByVal ESTADO As String, ByVal ES_ID As Boolean, ByVal ES_DESCRIPCION As Boolean, ByVal ES_CODIGO As Boolean, ByVal ES_INDICADOR As Boolean, ByVal TIPO_AGREGACION As String) As BI_CAMPOSRow
            Dim rowBI_CAMPOSRow As BI_CAMPOSRow = CType(Me.NewRow,BI_CAMPOSRow)
            Dim columnValuesArray() As Object = New Object() {ID_CAMPO, Nothing, ID_TECNOLOGIA_TIPO_DATO, ID_TIPO_DATO, NOMBRE, POSICION, CHAR_LONGITUD, PRECISION, ESCALA, ESTADO, ES_ID, ES_DESCRIPCION, ES_CODIGO, ES_INDICADOR, TIPO_AGREGACION}
            If (Not (parentBI_TABLASRowByFK_BI_TABLAS_BI_CAMPOS) Is Nothing) Then
                columnValuesArray(1) = parentBI_TABLASRowByFK_BI_TABLAS_BI_CAMPOS(0)
            End If
            rowBI_CAMPOSRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBI_CAMPOSRow)
            Return rowBI_CAMPOSRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByID_CAMPO(ByVal ID_CAMPO As Integer) As BI_CAMPOSRow
            Return CType(Me.Rows.Find(New Object() {ID_CAMPO}),BI_CAMPOSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BI_CAMPOSDataTable = CType(MyBase.Clone,BI_CAMPOSDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BI_CAMPOSDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID_CAMPO = MyBase.Columns("ID_CAMPO")
            Me.columnID_TABLA = MyBase.Columns("ID_TABLA")
            Me.columnID_TECNOLOGIA_TIPO_DATO = MyBase.Columns("ID_TECNOLOGIA_TIPO_DATO")
            Me.columnID_TIPO_DATO = MyBase.Columns("ID_TIPO_DATO")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnPOSICION = MyBase.Columns("POSICION")
            Me.columnCHAR_LONGITUD = MyBase.Columns("CHAR_LONGITUD")
            Me.columnPRECISION = MyBase.Columns("PRECISION")
            Me.columnESCALA = MyBase.Columns("ESCALA")
            Me.columnESTADO = MyBase.Columns("ESTADO")
            Me.columnES_ID = MyBase.Columns("ES_ID")
            Me.columnES_DESCRIPCION = MyBase.Columns("ES_DESCRIPCION")
            Me.columnES_CODIGO = MyBase.Columns("ES_CODIGO")
            Me.columnES_INDICADOR = MyBase.Columns("ES_INDICADOR")
            Me.columnTIPO_AGREGACION = MyBase.Columns("TIPO_AGREGACION")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID_CAMPO = New Global.System.Data.DataColumn("ID_CAMPO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_CAMPO)
            Me.columnID_TABLA = New Global.System.Data.DataColumn("ID_TABLA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_TABLA)
            Me.columnID_TECNOLOGIA_TIPO_DATO = New Global.System.Data.DataColumn("ID_TECNOLOGIA_TIPO_DATO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_TECNOLOGIA_TIPO_DATO)
            Me.columnID_TIPO_DATO = New Global.System.Data.DataColumn("ID_TIPO_DATO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_TIPO_DATO)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnPOSICION = New Global.System.Data.DataColumn("POSICION", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOSICION)
            Me.columnCHAR_LONGITUD = New Global.System.Data.DataColumn("CHAR_LONGITUD", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCHAR_LONGITUD)
            Me.columnPRECISION = New Global.System.Data.DataColumn("PRECISION", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRECISION)
            Me.columnESCALA = New Global.System.Data.DataColumn("ESCALA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnESCALA)
            Me.columnESTADO = New Global.System.Data.DataColumn("ESTADO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnESTADO)
            Me.columnES_ID = New Global.System.Data.DataColumn("ES_ID", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnES_ID)
            Me.columnES_DESCRIPCION = New Global.System.Data.DataColumn("ES_DESCRIPCION", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnES_DESCRIPCION)
            Me.columnES_CODIGO = New Global.System.Data.DataColumn("ES_CODIGO", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnES_CODIGO)
            Me.columnES_INDICADOR = New Global.System.Data.DataColumn("ES_INDICADOR", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnES_INDICADOR)
            Me.columnTIPO_AGREGACION = New Global.System.Data.DataColumn("TIPO_AGREGACION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_AGREGACION)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID_CAMPO}, true))
            Me.columnID_CAMPO.AllowDBNull = false
            Me.columnID_CAMPO.Unique = true
            Me.columnNOMBRE.AllowDBNull = false
            Me.columnNOMBRE.DefaultValue = CType("",String)
            Me.columnNOMBRE.MaxLength = 100
            Me.columnPOSICION.AllowDBNull = false
            Me.columnPOSICION.DefaultValue = CType(-1,Integer)
            Me.columnCHAR_LONGITUD.AllowDBNull = false
            Me.columnCHAR_LONGITUD.DefaultValue = CType(0,Integer)
            Me.columnPRECISION.AllowDBNull = false
            Me.columnPRECISION.DefaultValue = CType(0,Integer)
            Me.columnESCALA.AllowDBNull = false
            Me.columnESCALA.DefaultValue = CType(0,Integer)
            Me.columnESTADO.AllowDBNull = false
            Me.columnESTADO.DefaultValue = CType("",String)
            Me.columnESTADO.MaxLength = 25
            Me.columnES_ID.AllowDBNull = false
            Me.columnES_ID.DefaultValue = CType(false,Boolean)
            Me.columnES_DESCRIPCION.AllowDBNull = false
            Me.columnES_DESCRIPCION.DefaultValue = CType(false,Boolean)
            Me.columnES_CODIGO.AllowDBNull = false
            Me.columnES_CODIGO.DefaultValue = CType(false,Boolean)
            Me.columnES_INDICADOR.AllowDBNull = false
            Me.columnES_INDICADOR.DefaultValue = CType(false,Boolean)
            Me.columnTIPO_AGREGACION.AllowDBNull = false
            Me.columnTIPO_AGREGACION.DefaultValue = CType("",String)
            Me.columnTIPO_AGREGACION.MaxLength = 25
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewBI_CAMPOSRow() As BI_CAMPOSRow
            Return CType(Me.NewRow,BI_CAMPOSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BI_CAMPOSRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BI_CAMPOSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.BI_CAMPOSRowChangedEvent) Is Nothing) Then
                RaiseEvent BI_CAMPOSRowChanged(Me, New BI_CAMPOSRowChangeEvent(CType(e.Row,BI_CAMPOSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.BI_CAMPOSRowChangingEvent) Is Nothing) Then
                RaiseEvent BI_CAMPOSRowChanging(Me, New BI_CAMPOSRowChangeEvent(CType(e.Row,BI_CAMPOSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.BI_CAMPOSRowDeletedEvent) Is Nothing) Then
                RaiseEvent BI_CAMPOSRowDeleted(Me, New BI_CAMPOSRowChangeEvent(CType(e.Row,BI_CAMPOSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.BI_CAMPOSRowDeletingEvent) Is Nothing) Then
                RaiseEvent BI_CAMPOSRowDeleting(Me, New BI_CAMPOSRowChangeEvent(CType(e.Row,BI_CAMPOSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemoveBI_CAMPOSRow(ByVal row As BI_CAMPOSRow)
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
            attribute2.FixedValue = "BI_CAMPOSDataTable"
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
    '''Tabla que representa los datos de tabla BI_PARAMETROS_CATALOGO.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class BI_PARAMETROS_CATALOGODataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_PARAMETROS_CATALOGORow)
        
        Private columnID_PARAMETRO_CATALOGO As Global.System.Data.DataColumn
        
        Private columnID_CATALOGO As Global.System.Data.DataColumn
        
        Private columnID_OBJETO_LOV As Global.System.Data.DataColumn
        
        Private columnNOMBRE As Global.System.Data.DataColumn
        
        Private columnNOMBRE2 As Global.System.Data.DataColumn
        
        Private columnNUM_VALORES As Global.System.Data.DataColumn
        
        Private columnMOSTRAR_LOV As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "BI_PARAMETROS_CATALOGO"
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
        Public ReadOnly Property ID_PARAMETRO_CATALOGOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_PARAMETRO_CATALOGO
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
        Public ReadOnly Property ID_OBJETO_LOVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_OBJETO_LOV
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
        Public ReadOnly Property NOMBRE2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOMBRE2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property NUM_VALORESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUM_VALORES
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property MOSTRAR_LOVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMOSTRAR_LOV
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As BI_PARAMETROS_CATALOGORow
            Get
                Return CType(Me.Rows(index),BI_PARAMETROS_CATALOGORow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_PARAMETROS_CATALOGORowChanging As BI_PARAMETROS_CATALOGORowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_PARAMETROS_CATALOGORowChanged As BI_PARAMETROS_CATALOGORowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_PARAMETROS_CATALOGORowDeleting As BI_PARAMETROS_CATALOGORowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_PARAMETROS_CATALOGORowDeleted As BI_PARAMETROS_CATALOGORowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddBI_PARAMETROS_CATALOGORow(ByVal row As BI_PARAMETROS_CATALOGORow)
            Me.Rows.Add(row)
        End Sub
        
    End Class
    
End Class
