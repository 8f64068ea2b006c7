Option Strict Off
Option Explicit On

Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BI_CAMPOS_EN_RELACIONESDataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_CAMPOS_EN_RELACIONESRow)
        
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
            attribute2.FixedValue = "BI_CAMPOS_EN_RELACIONESDataTable"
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
    Partial Public Class BI_TABLASDataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_TABLASRow)
        
        Private columnID_TABLA As Global.System.Data.DataColumn
        
        Private columnID_CATALOGO As Global.System.Data.DataColumn
        
        Private columnID_TABLA_DETALLE As Global.System.Data.DataColumn
        
        Private columnID_TABLA_ADICIONAL1 As Global.System.Data.DataColumn
        
        Private columnID_TABLA_ADICIONAL2 As Global.System.Data.DataColumn
        
        Private columnID_TABLA_ADICIONAL3 As Global.System.Data.DataColumn
        
        Private columnID_CAMPO_YEAR As Global.System.Data.DataColumn
        
        Private columnID_CAMPO_QUARTER As Global.System.Data.DataColumn
        
        Private columnID_CAMPO_MONTH As Global.System.Data.DataColumn
        
        Private columnNOMBRE_ALIAS As Global.System.Data.DataColumn
        
        Private columnBASE_DE_DATOS As Global.System.Data.DataColumn
        
        Private columnPROPIETARIO As Global.System.Data.DataColumn
        
        Private columnNOMBRE_TABLA As Global.System.Data.DataColumn
        
        Private columnCLAUSULA_WHERE As Global.System.Data.DataColumn
        
        Private columnFECHA_CREACION As Global.System.Data.DataColumn
        
        Private columnFECHA_MODIFICACION As Global.System.Data.DataColumn
        
        Private columnES_VISTA As Global.System.Data.DataColumn
        
        Private columnESTADO As Global.System.Data.DataColumn
        
        Private columnNUMERO_REGISTROS As Global.System.Data.DataColumn
        
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        
        Private columnSQL_LIBRE As Global.System.Data.DataColumn
        
        Private columnES_TABLA_DERIVADA As Global.System.Data.DataColumn
        
        Private columnFECHA_COMPROBACION As Global.System.Data.DataColumn
        
        Private columnES_TABLA_TIEMPO As Global.System.Data.DataColumn
        
        Private columnCAMPOS_ORDER_BY As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "BI_TABLAS"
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
        Public ReadOnly Property ID_TABLAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_TABLA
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
        Public ReadOnly Property ID_TABLA_DETALLEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_TABLA_DETALLE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ID_TABLA_ADICIONAL1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_TABLA_ADICIONAL1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ID_TABLA_ADICIONAL2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_TABLA_ADICIONAL2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ID_TABLA_ADICIONAL3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_TABLA_ADICIONAL3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ID_CAMPO_YEARColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_CAMPO_YEAR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ID_CAMPO_QUARTERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_CAMPO_QUARTER
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ID_CAMPO_MONTHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_CAMPO_MONTH
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property NOMBRE_ALIASColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOMBRE_ALIAS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property BASE_DE_DATOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBASE_DE_DATOS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property PROPIETARIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPROPIETARIO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property NOMBRE_TABLAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOMBRE_TABLA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property CLAUSULA_WHEREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCLAUSULA_WHERE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property FECHA_CREACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA_CREACION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property FECHA_MODIFICACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA_MODIFICACION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ES_VISTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnES_VISTA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ESTADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnESTADO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property NUMERO_REGISTROSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_REGISTROS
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
        Public ReadOnly Property SQL_LIBREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSQL_LIBRE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ES_TABLA_DERIVADAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnES_TABLA_DERIVADA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property FECHA_COMPROBACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA_COMPROBACION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ES_TABLA_TIEMPOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnES_TABLA_TIEMPO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property CAMPOS_ORDER_BYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCAMPOS_ORDER_BY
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As BI_TABLASRow
            Get
                Return CType(Me.Rows(index),BI_TABLASRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_TABLASRowChanging As BI_TABLASRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_TABLASRowChanged As BI_TABLASRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_TABLASRowDeleting As BI_TABLASRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_TABLASRowDeleted As BI_TABLASRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddBI_TABLASRow(ByVal row As BI_TABLASRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddBI_TABLASRow(ByVal ID_TABLA As Integer, ByVal parentBI_CATALOGOSRowByFK_BI_CATALOGOS_BI_TABLAS As BI_CATALOGOSRow, ByVal ID_TABLA_DETALLE As Integer, ByVal ID_TABLA_ADICIONAL1 As Integer, ByVal ID_TABLA_ADICIONAL2 As Integer, ByVal ID_TABLA_ADICIONAL3 As Integer, ByVal ID_CAMPO_YEAR As Integer, ByVal ID_CAMPO_QUARTER As Integer, ByVal ID_CAMPO_MONTH As Integer, ByVal NOMBRE_ALIAS As String, ByVal BASE_DE_DATOS As String, ByVal PROPIETARIO As String, ByVal NOMBRE_TABLA As String, ByVal CLAUSULA_WHERE As String, ByVal FECHA_CREACION As Date, ByVal FECHA_MODIFICACION As Date, ByVal ES_VISTA As Boolean, ByVal ESTADO As String, ByVal NUMERO_REGISTROS As Integer, ByVal DESCRIPCION As String, ByVal SQL_LIBRE As String, ByVal ES_TABLA_DERIVADA As Boolean, ByVal FECHA_COMPROBACION As Date, ByVal ES_TABLA_TIEMPO As Boolean, ByVal CAMPOS_ORDER_BY As String) As BI_TABLASRow
            Dim rowBI_TABLASRow As BI_TABLASRow = CType(Me.NewRow,BI_TABLASRow)
            Dim columnValuesArray() As Object = New Object() {ID_TABLA, Nothing, ID_TABLA_DETALLE, ID_TABLA_ADICIONAL1, ID_TABLA_ADICIONAL2, ID_TABLA_ADICIONAL3, ID_CAMPO_YEAR, ID_CAMPO_QUARTER, ID_CAMPO_MONTH, NOMBRE_ALIAS, BASE_DE_DATOS, PROPIETARIO, NOMBRE_TABLA, CLAUSULA_WHERE, FECHA_CREACION, FECHA_MODIFICACION, ES_VISTA, ESTADO, NUMERO_REGISTROS, DESCRIPCION, SQL_LIBRE, ES_TABLA_DERIVADA, FECHA_COMPROBACION, ES_TABLA_TIEMPO, CAMPOS_ORDER_BY}
            If (Not (parentBI_CATALOGOSRowByFK_BI_CATALOGOS_BI_TABLAS) Is Nothing) Then
                columnValuesArray(1) = parentBI_CATALOGOSRowByFK_BI_CATALOGOS_BI_TABLAS(0)
            End If
            rowBI_TABLASRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBI_TABLASRow)
            Return rowBI_TABLASRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByID_TABLA(ByVal ID_TABLA As Integer) As BI_TABLASRow
            Return CType(Me.Rows.Find(New Object() {ID_TABLA}),BI_TABLASRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BI_TABLASDataTable = CType(MyBase.Clone,BI_TABLASDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BI_TABLASDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID_TABLA = MyBase.Columns("ID_TABLA")
            Me.columnID_CATALOGO = MyBase.Columns("ID_CATALOGO")
            Me.columnID_TABLA_DETALLE = MyBase.Columns("ID_TABLA_DETALLE")
            Me.columnID_TABLA_ADICIONAL1 = MyBase.Columns("ID_TABLA_ADICIONAL1")
            Me.columnID_TABLA_ADICIONAL2 = MyBase.Columns("ID_TABLA_ADICIONAL2")
            Me.columnID_TABLA_ADICIONAL3 = MyBase.Columns("ID_TABLA_ADICIONAL3")
            Me.columnID_CAMPO_YEAR = MyBase.Columns("ID_CAMPO_YEAR")
            Me.columnID_CAMPO_QUARTER = MyBase.Columns("ID_CAMPO_QUARTER")
            Me.columnID_CAMPO_MONTH = MyBase.Columns("ID_CAMPO_MONTH")
            Me.columnNOMBRE_ALIAS = MyBase.Columns("NOMBRE_ALIAS")
            Me.columnBASE_DE_DATOS = MyBase.Columns("BASE_DE_DATOS")
            Me.columnPROPIETARIO = MyBase.Columns("PROPIETARIO")
            Me.columnNOMBRE_TABLA = MyBase.Columns("NOMBRE_TABLA")
            Me.columnCLAUSULA_WHERE = MyBase.Columns("CLAUSULA_WHERE")
            Me.columnFECHA_CREACION = MyBase.Columns("FECHA_CREACION")
            Me.columnFECHA_MODIFICACION = MyBase.Columns("FECHA_MODIFICACION")
            Me.columnES_VISTA = MyBase.Columns("ES_VISTA")
            Me.columnESTADO = MyBase.Columns("ESTADO")
            Me.columnNUMERO_REGISTROS = MyBase.Columns("NUMERO_REGISTROS")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnSQL_LIBRE = MyBase.Columns("SQL_LIBRE")
            Me.columnES_TABLA_DERIVADA = MyBase.Columns("ES_TABLA_DERIVADA")
            Me.columnFECHA_COMPROBACION = MyBase.Columns("FECHA_COMPROBACION")
            Me.columnES_TABLA_TIEMPO = MyBase.Columns("ES_TABLA_TIEMPO")
            Me.columnCAMPOS_ORDER_BY = MyBase.Columns("CAMPOS_ORDER_BY")
        End Sub
        
    End Class
    
End Class
