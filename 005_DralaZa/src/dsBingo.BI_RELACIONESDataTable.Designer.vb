Option Strict Off
Option Explicit On

Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BI_OBJETOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_OBJETOSRow)
        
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
            attribute2.FixedValue = "BI_OBJETOSDataTable"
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
    Partial Public Class BI_RELACIONESDataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_RELACIONESRow)
        
        Private columnID_RELACION As Global.System.Data.DataColumn
        
        Private columnID_CATALOGO As Global.System.Data.DataColumn
        
        Private columnID_TABLA_1 As Global.System.Data.DataColumn
        
        Private columnID_TABLA_2 As Global.System.Data.DataColumn
        
        Private columnNOMBRE As Global.System.Data.DataColumn
        
        Private columnCLAUSULA_WHERE As Global.System.Data.DataColumn
        
        Private columnRELACION_EXTERNA_1 As Global.System.Data.DataColumn
        
        Private columnRELACION_EXTERNA_2 As Global.System.Data.DataColumn
        
        Private columnAUTO_WHERE As Global.System.Data.DataColumn
        
        Private columnAUTO_NOMBRE As Global.System.Data.DataColumn
        
        Private columnCOMPROBAR1 As Global.System.Data.DataColumn
        
        Private columnCOMPROBAR2 As Global.System.Data.DataColumn
        
        Private columnCOMPROBAR3 As Global.System.Data.DataColumn
        
        Private columnRESULTADO1 As Global.System.Data.DataColumn
        
        Private columnRESULTADO2 As Global.System.Data.DataColumn
        
        Private columnRESULTADO3 As Global.System.Data.DataColumn
        
        Private columnFECHA_COMPROBACION As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "BI_RELACIONES"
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
        Public ReadOnly Property ID_RELACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_RELACION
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
        Public ReadOnly Property ID_TABLA_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_TABLA_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ID_TABLA_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_TABLA_2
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
        Public ReadOnly Property CLAUSULA_WHEREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCLAUSULA_WHERE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property RELACION_EXTERNA_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRELACION_EXTERNA_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property RELACION_EXTERNA_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRELACION_EXTERNA_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property AUTO_WHEREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAUTO_WHERE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property AUTO_NOMBREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAUTO_NOMBRE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property COMPROBAR1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMPROBAR1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property COMPROBAR2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMPROBAR2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property COMPROBAR3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMPROBAR3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property RESULTADO1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRESULTADO1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property RESULTADO2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRESULTADO2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property RESULTADO3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRESULTADO3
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
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As BI_RELACIONESRow
            Get
                Return CType(Me.Rows(index),BI_RELACIONESRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_RELACIONESRowChanging As BI_RELACIONESRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_RELACIONESRowChanged As BI_RELACIONESRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_RELACIONESRowDeleting As BI_RELACIONESRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_RELACIONESRowDeleted As BI_RELACIONESRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddBI_RELACIONESRow(ByVal row As BI_RELACIONESRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddBI_RELACIONESRow( _
                    ByVal ID_RELACION As Integer,  _
                    ByVal parentBI_CATALOGOSRowByFK_BI_CATALOGOS_BI_RELACIONES As BI_CATALOGOSRow,  _
                    ByVal ID_TABLA_1 As Integer,  _
                    ByVal ID_TABLA_2 As Integer,  _
                    ByVal NOMBRE As String,  _
                    ByVal CLAUSULA_WHERE As String,  _
                    ByVal RELACION_EXTERNA_1 As Boolean,  _
                    ByVal RELACION_EXTERNA_2 As Boolean,  _
                    ByVal AUTO_WHERE As Boolean,  _
                    ByVal AUTO_NOMBRE As Boolean,  _
                    ByVal COMPROBAR1 As Boolean,  _
                    ByVal COMPROBAR2 As Boolean,  _
                    ByVal COMPROBAR3 As Boolean,  _
                    ByVal RESULTADO1 As Integer,  _
                    ByVal RESULTADO2 As Integer,  _
                    ByVal RESULTADO3 As Integer,  _
                    ByVal FECHA_COMPROBACION As Date) As BI_RELACIONESRow
            Dim rowBI_RELACIONESRow As BI_RELACIONESRow = CType(Me.NewRow,BI_RELACIONESRow)
            Dim columnValuesArray() As Object = New Object() {ID_RELACION, Nothing, ID_TABLA_1, ID_TABLA_2, NOMBRE, CLAUSULA_WHERE, RELACION_EXTERNA_1, RELACION_EXTERNA_2, AUTO_WHERE, AUTO_NOMBRE, COMPROBAR1, COMPROBAR2, COMPROBAR3, RESULTADO1, RESULTADO2, RESULTADO3, FECHA_COMPROBACION}
            If (Not (parentBI_CATALOGOSRowByFK_BI_CATALOGOS_BI_RELACIONES) Is Nothing) Then
                columnValuesArray(1) = parentBI_CATALOGOSRowByFK_BI_CATALOGOS_BI_RELACIONES(0)
            End If
            rowBI_RELACIONESRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBI_RELACIONESRow)
            Return rowBI_RELACIONESRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByID_RELACION(ByVal ID_RELACION As Integer) As BI_RELACIONESRow
            Return CType(Me.Rows.Find(New Object() {ID_RELACION}),BI_RELACIONESRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BI_RELACIONESDataTable = CType(MyBase.Clone,BI_RELACIONESDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BI_RELACIONESDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID_RELACION = MyBase.Columns("ID_RELACION")
            Me.columnID_CATALOGO = MyBase.Columns("ID_CATALOGO")
            Me.columnID_TABLA_1 = MyBase.Columns("ID_TABLA_1")
            Me.columnID_TABLA_2 = MyBase.Columns("ID_TABLA_2")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnCLAUSULA_WHERE = MyBase.Columns("CLAUSULA_WHERE")
            Me.columnRELACION_EXTERNA_1 = MyBase.Columns("RELACION_EXTERNA_1")
            Me.columnRELACION_EXTERNA_2 = MyBase.Columns("RELACION_EXTERNA_2")
            Me.columnAUTO_WHERE = MyBase.Columns("AUTO_WHERE")
            Me.columnAUTO_NOMBRE = MyBase.Columns("AUTO_NOMBRE")
            Me.columnCOMPROBAR1 = MyBase.Columns("COMPROBAR1")
            Me.columnCOMPROBAR2 = MyBase.Columns("COMPROBAR2")
            Me.columnCOMPROBAR3 = MyBase.Columns("COMPROBAR3")
            Me.columnRESULTADO1 = MyBase.Columns("RESULTADO1")
            Me.columnRESULTADO2 = MyBase.Columns("RESULTADO2")
            Me.columnRESULTADO3 = MyBase.Columns("RESULTADO3")
            Me.columnFECHA_COMPROBACION = MyBase.Columns("FECHA_COMPROBACION")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID_RELACION = New Global.System.Data.DataColumn("ID_RELACION", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_RELACION)
            Me.columnID_CATALOGO = New Global.System.Data.DataColumn("ID_CATALOGO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_CATALOGO)
            Me.columnID_TABLA_1 = New Global.System.Data.DataColumn("ID_TABLA_1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_TABLA_1)
            Me.columnID_TABLA_2 = New Global.System.Data.DataColumn("ID_TABLA_2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_TABLA_2)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnCLAUSULA_WHERE = New Global.System.Data.DataColumn("CLAUSULA_WHERE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCLAUSULA_WHERE)
            Me.columnRELACION_EXTERNA_1 = New Global.System.Data.DataColumn("RELACION_EXTERNA_1", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRELACION_EXTERNA_1)
            Me.columnRELACION_EXTERNA_2 = New Global.System.Data.DataColumn("RELACION_EXTERNA_2", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRELACION_EXTERNA_2)
            Me.columnAUTO_WHERE = New Global.System.Data.DataColumn("AUTO_WHERE", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAUTO_WHERE)
            Me.columnAUTO_NOMBRE = New Global.System.Data.DataColumn("AUTO_NOMBRE", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAUTO_NOMBRE)
            Me.columnCOMPROBAR1 = New Global.System.Data.DataColumn("COMPROBAR1", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOMPROBAR1)
            Me.columnCOMPROBAR2 = New Global.System.Data.DataColumn("COMPROBAR2", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOMPROBAR2)
            Me.columnCOMPROBAR3 = New Global.System.Data.DataColumn("COMPROBAR3", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOMPROBAR3)
            Me.columnRESULTADO1 = New Global.System.Data.DataColumn("RESULTADO1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRESULTADO1)
            Me.columnRESULTADO2 = New Global.System.Data.DataColumn("RESULTADO2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRESULTADO2)
            Me.columnRESULTADO3 = New Global.System.Data.DataColumn("RESULTADO3", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRESULTADO3)
            Me.columnFECHA_COMPROBACION = New Global.System.Data.DataColumn("FECHA_COMPROBACION", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_COMPROBACION)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID_RELACION}, true))
            Me.columnID_RELACION.AllowDBNull = false
            Me.columnID_RELACION.Unique = true
            Me.columnNOMBRE.AllowDBNull = false
            Me.columnNOMBRE.DefaultValue = CType("",String)
            Me.columnNOMBRE.MaxLength = 1000
            Me.columnCLAUSULA_WHERE.AllowDBNull = false
            Me.columnCLAUSULA_WHERE.DefaultValue = CType("",String)
            Me.columnCLAUSULA_WHERE.MaxLength = 1000
            Me.columnRELACION_EXTERNA_1.AllowDBNull = false
            Me.columnRELACION_EXTERNA_1.DefaultValue = CType(false,Boolean)
            Me.columnRELACION_EXTERNA_2.AllowDBNull = false
            Me.columnRELACION_EXTERNA_2.DefaultValue = CType(false,Boolean)
            Me.columnAUTO_WHERE.AllowDBNull = false
            Me.columnAUTO_WHERE.DefaultValue = CType(false,Boolean)
            Me.columnAUTO_NOMBRE.AllowDBNull = false
            Me.columnAUTO_NOMBRE.DefaultValue = CType(false,Boolean)
            Me.columnCOMPROBAR1.AllowDBNull = false
            Me.columnCOMPROBAR1.DefaultValue = CType(false,Boolean)
            Me.columnCOMPROBAR2.AllowDBNull = false
            Me.columnCOMPROBAR2.DefaultValue = CType(false,Boolean)
            Me.columnCOMPROBAR3.AllowDBNull = false
            Me.columnCOMPROBAR3.DefaultValue = CType(false,Boolean)
            Me.columnRESULTADO1.AllowDBNull = false
            Me.columnRESULTADO1.DefaultValue = CType(-1,Integer)
            Me.columnRESULTADO2.AllowDBNull = false
            Me.columnRESULTADO2.DefaultValue = CType(-1,Integer)
            Me.columnRESULTADO3.AllowDBNull = false
            Me.columnRESULTADO3.DefaultValue = CType(-1,Integer)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewBI_RELACIONESRow() As BI_RELACIONESRow
            Return CType(Me.NewRow,BI_RELACIONESRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BI_RELACIONESRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BI_RELACIONESRow)
        End Function
        
    End Class
    
End Class
