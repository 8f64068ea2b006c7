Option Strict Off
Option Explicit On

Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BI_SERVIDORESDataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_SERVIDORESRow)
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_SERVIDORESRowDeleting As BI_SERVIDORESRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_SERVIDORESRowDeleted As BI_SERVIDORESRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddBI_SERVIDORESRow(ByVal row As BI_SERVIDORESRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddBI_SERVIDORESRow( _
                    ByVal ID_SERVIDOR As Integer,  _
                    ByVal parentBI_TECNOLOGIASRowByFK_BI_TECNOLOGIAS_BI_SERVIDORES As BI_TECNOLOGIASRow,  _
                    ByVal NOMBRE As String,  _
                    ByVal SERVIDOR As String,  _
                    ByVal TIPO_AUTENTIFICACION As String,  _
                    ByVal USUARIO As String,  _
                    ByVal PASSWORD As String,  _
                    ByVal BASE_DE_DATOS As String,  _
                    ByVal DESCRIPCION As String,  _
                    ByVal CONNECTION_STRING As String,  _
                    ByVal FECHA_CREACION As Date,  _
                    ByVal FECHA_MODIFICACION As Date,  _
                    ByVal AUTO_NOMBRE As Boolean,  _
                    ByVal AUTO_CONNECTION_STRING As Boolean,  _
                    ByVal CONECTAR_LOCALMENTE As Boolean) As BI_SERVIDORESRow
            Dim rowBI_SERVIDORESRow As BI_SERVIDORESRow = CType(Me.NewRow,BI_SERVIDORESRow)
            Dim columnValuesArray() As Object = New Object() {ID_SERVIDOR, Nothing, NOMBRE, SERVIDOR, TIPO_AUTENTIFICACION, USUARIO, PASSWORD, BASE_DE_DATOS, DESCRIPCION, CONNECTION_STRING, FECHA_CREACION, FECHA_MODIFICACION, AUTO_NOMBRE, AUTO_CONNECTION_STRING, CONECTAR_LOCALMENTE}
            If (Not (parentBI_TECNOLOGIASRowByFK_BI_TECNOLOGIAS_BI_SERVIDORES) Is Nothing) Then
                columnValuesArray(1) = parentBI_TECNOLOGIASRowByFK_BI_TECNOLOGIAS_BI_SERVIDORES(0)
            End If
            rowBI_SERVIDORESRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBI_SERVIDORESRow)
            Return rowBI_SERVIDORESRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByID_SERVIDOR(ByVal ID_SERVIDOR As Integer) As BI_SERVIDORESRow
            Return CType(Me.Rows.Find(New Object() {ID_SERVIDOR}),BI_SERVIDORESRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BI_SERVIDORESDataTable = CType(MyBase.Clone,BI_SERVIDORESDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BI_SERVIDORESDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID_SERVIDOR = MyBase.Columns("ID_SERVIDOR")
            Me.columnID_TECNOLOGIA = MyBase.Columns("ID_TECNOLOGIA")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnSERVIDOR = MyBase.Columns("SERVIDOR")
            Me.columnTIPO_AUTENTIFICACION = MyBase.Columns("TIPO_AUTENTIFICACION")
            Me.columnUSUARIO = MyBase.Columns("USUARIO")
            Me.columnPASSWORD = MyBase.Columns("PASSWORD")
            Me.columnBASE_DE_DATOS = MyBase.Columns("BASE_DE_DATOS")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnCONNECTION_STRING = MyBase.Columns("CONNECTION_STRING")
            Me.columnFECHA_CREACION = MyBase.Columns("FECHA_CREACION")
            Me.columnFECHA_MODIFICACION = MyBase.Columns("FECHA_MODIFICACION")
            Me.columnAUTO_NOMBRE = MyBase.Columns("AUTO_NOMBRE")
            Me.columnAUTO_CONNECTION_STRING = MyBase.Columns("AUTO_CONNECTION_STRING")
            Me.columnCONECTAR_LOCALMENTE = MyBase.Columns("CONECTAR_LOCALMENTE")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID_SERVIDOR = New Global.System.Data.DataColumn("ID_SERVIDOR", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_SERVIDOR)
            Me.columnID_TECNOLOGIA = New Global.System.Data.DataColumn("ID_TECNOLOGIA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_TECNOLOGIA)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnSERVIDOR = New Global.System.Data.DataColumn("SERVIDOR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSERVIDOR)
            Me.columnTIPO_AUTENTIFICACION = New Global.System.Data.DataColumn("TIPO_AUTENTIFICACION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_AUTENTIFICACION)
            Me.columnUSUARIO = New Global.System.Data.DataColumn("USUARIO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUSUARIO)
            Me.columnPASSWORD = New Global.System.Data.DataColumn("PASSWORD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPASSWORD)
            Me.columnBASE_DE_DATOS = New Global.System.Data.DataColumn("BASE_DE_DATOS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBASE_DE_DATOS)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnCONNECTION_STRING = New Global.System.Data.DataColumn("CONNECTION_STRING", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCONNECTION_STRING)
            Me.columnFECHA_CREACION = New Global.System.Data.DataColumn("FECHA_CREACION", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_CREACION)
            Me.columnFECHA_MODIFICACION = New Global.System.Data.DataColumn("FECHA_MODIFICACION", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_MODIFICACION)
            Me.columnAUTO_NOMBRE = New Global.System.Data.DataColumn("AUTO_NOMBRE", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAUTO_NOMBRE)
            Me.columnAUTO_CONNECTION_STRING = New Global.System.Data.DataColumn("AUTO_CONNECTION_STRING", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAUTO_CONNECTION_STRING)
            Me.columnCONECTAR_LOCALMENTE = New Global.System.Data.DataColumn("CONECTAR_LOCALMENTE", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCONECTAR_LOCALMENTE)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID_SERVIDOR}, true))
            Me.columnID_SERVIDOR.AllowDBNull = false
            Me.columnID_SERVIDOR.Unique = true
            Me.columnNOMBRE.AllowDBNull = false
            Me.columnNOMBRE.DefaultValue = CType("",String)
            Me.columnNOMBRE.MaxLength = 100
            Me.columnSERVIDOR.AllowDBNull = false
            Me.columnSERVIDOR.DefaultValue = CType("",String)
            Me.columnSERVIDOR.MaxLength = 1000
            Me.columnTIPO_AUTENTIFICACION.AllowDBNull = false
            Me.columnTIPO_AUTENTIFICACION.DefaultValue = CType("",String)
            Me.columnTIPO_AUTENTIFICACION.MaxLength = 25
            Me.columnUSUARIO.AllowDBNull = false
            Me.columnUSUARIO.DefaultValue = CType("",String)
            Me.columnUSUARIO.MaxLength = 100
            Me.columnPASSWORD.AllowDBNull = false
            Me.columnPASSWORD.DefaultValue = CType("",String)
            Me.columnPASSWORD.MaxLength = 100
            Me.columnBASE_DE_DATOS.AllowDBNull = false
            Me.columnBASE_DE_DATOS.DefaultValue = CType("",String)
            Me.columnBASE_DE_DATOS.MaxLength = 100
            Me.columnDESCRIPCION.AllowDBNull = false
            Me.columnDESCRIPCION.DefaultValue = CType("",String)
            Me.columnDESCRIPCION.MaxLength = 100
            Me.columnCONNECTION_STRING.AllowDBNull = false
            Me.columnCONNECTION_STRING.DefaultValue = CType("",String)
            Me.columnCONNECTION_STRING.MaxLength = 1000
            Me.columnAUTO_NOMBRE.AllowDBNull = false
            Me.columnAUTO_NOMBRE.DefaultValue = CType(false,Boolean)
            Me.columnAUTO_CONNECTION_STRING.AllowDBNull = false
            Me.columnAUTO_CONNECTION_STRING.DefaultValue = CType(false,Boolean)
            Me.columnCONECTAR_LOCALMENTE.AllowDBNull = false
            Me.columnCONECTAR_LOCALMENTE.DefaultValue = CType(false,Boolean)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewBI_SERVIDORESRow() As BI_SERVIDORESRow
            Return CType(Me.NewRow,BI_SERVIDORESRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BI_SERVIDORESRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BI_SERVIDORESRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.BI_SERVIDORESRowChangedEvent) Is Nothing) Then
                RaiseEvent BI_SERVIDORESRowChanged(Me, New BI_SERVIDORESRowChangeEvent(CType(e.Row,BI_SERVIDORESRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.BI_SERVIDORESRowChangingEvent) Is Nothing) Then
                RaiseEvent BI_SERVIDORESRowChanging(Me, New BI_SERVIDORESRowChangeEvent(CType(e.Row,BI_SERVIDORESRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.BI_SERVIDORESRowDeletedEvent) Is Nothing) Then
                RaiseEvent BI_SERVIDORESRowDeleted(Me, New BI_SERVIDORESRowChangeEvent(CType(e.Row,BI_SERVIDORESRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.BI_SERVIDORESRowDeletingEvent) Is Nothing) Then
                RaiseEvent BI_SERVIDORESRowDeleting(Me, New BI_SERVIDORESRowChangeEvent(CType(e.Row,BI_SERVIDORESRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemoveBI_SERVIDORESRow(ByVal row As BI_SERVIDORESRow)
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
            attribute2.FixedValue = "BI_SERVIDORESDataTable"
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
        
        Private Sub BI_SERVIDORESDataTable_BI_SERVIDORESRowChanging(ByVal sender As System.Object, ByVal e As BI_SERVIDORESRowChangeEvent) Handles Me.BI_SERVIDORESRowChanging
            
        End Sub
        
        Private Sub BI_SERVIDORESDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.CONECTAR_LOCALMENTEColumn.ColumnName) Then
            End If
        End Sub
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class BI_TIPOS_DATODataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_TIPOS_DATORow)
        
        Private columnID_TIPO_DATO As Global.System.Data.DataColumn
        
        Private columnID_TECNOLOGIA As Global.System.Data.DataColumn
        
        Private columnNOMBRE As Global.System.Data.DataColumn
        
        Private columnTIPO_DATO_BNG As Global.System.Data.DataColumn
        
        Private columnTIENE_CHAR_LONGITUD As Global.System.Data.DataColumn
        
        Private columnTIENE_NUM_PRECISION As Global.System.Data.DataColumn
        
        Private columnTIENE_NUM_ESCALA As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "BI_TIPOS_DATO"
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
        Public ReadOnly Property ID_TIPO_DATOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_TIPO_DATO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ID_TECNOLOGIAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_TECNOLOGIA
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
        Public ReadOnly Property TIPO_DATO_BNGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_DATO_BNG
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TIENE_CHAR_LONGITUDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIENE_CHAR_LONGITUD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TIENE_NUM_PRECISIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIENE_NUM_PRECISION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TIENE_NUM_ESCALAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIENE_NUM_ESCALA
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As BI_TIPOS_DATORow
            Get
                Return CType(Me.Rows(index),BI_TIPOS_DATORow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_TIPOS_DATORowChanging As BI_TIPOS_DATORowChangeEventHandler
        
    End Class
    
End Class
