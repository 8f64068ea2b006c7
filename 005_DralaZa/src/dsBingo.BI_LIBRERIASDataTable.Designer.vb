Option Strict Off
Option Explicit On

Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BI_PARAMETROSDataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_PARAMETROSRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            ' Columns are added in this order, which fixes their positions in ItemArray and in any
            ' positional value array.
            Me.columnID_PARAMETRO_ACCION = New Global.System.Data.DataColumn("ID_PARAMETRO_ACCION", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_PARAMETRO_ACCION)
            Me.columnID_ACCION = New Global.System.Data.DataColumn("ID_ACCION", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_ACCION)
            Me.columnID_OBJETO = New Global.System.Data.DataColumn("ID_OBJETO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_OBJETO)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnPOSICION = New Global.System.Data.DataColumn("POSICION", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOSICION)
            Me.columnTIPO_DATO = New Global.System.Data.DataColumn("TIPO_DATO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_DATO)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            ' The final True makes ID_PARAMETRO_ACCION the table's primary key, not just a unique
            ' column. Adding a second row with the same ID throws ConstraintException.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID_PARAMETRO_ACCION}, true))
            ' Non-null string and position columns get defaults below, so a row from
            ' NewBI_PARAMETROSRow passes the null check without every field being set. ID_ACCION
            ' and ID_OBJETO have no such rule and may stay DBNull.
            Me.columnID_PARAMETRO_ACCION.AllowDBNull = false
            Me.columnID_PARAMETRO_ACCION.Unique = true
            Me.columnNOMBRE.AllowDBNull = false
            Me.columnNOMBRE.DefaultValue = CType("",String)
            ' Limits are enforced on assignment. For example, a 101-character NOMBRE raises an
            ' ArgumentException instead of being truncated.
            Me.columnNOMBRE.MaxLength = 100
            Me.columnPOSICION.AllowDBNull = false
            ' -1 is the value a row's POSICION holds when no position is assigned.
            Me.columnPOSICION.DefaultValue = CType(-1,Integer)
            Me.columnTIPO_DATO.AllowDBNull = false
            Me.columnTIPO_DATO.DefaultValue = CType("",String)
            Me.columnTIPO_DATO.MaxLength = 25
            Me.columnDESCRIPCION.AllowDBNull = false
            Me.columnDESCRIPCION.DefaultValue = CType("",String)
            Me.columnDESCRIPCION.MaxLength = 1000
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewBI_PARAMETROSRow() As BI_PARAMETROSRow
            ' The cast always succeeds because NewRowFromBuilder below makes NewRow produce
            ' BI_PARAMETROSRow instances.
            Return CType(Me.NewRow,BI_PARAMETROSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BI_PARAMETROSRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BI_PARAMETROSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Base handlers run first. The typed event fires afterwards and only if something is
            ' subscribed.
            MyBase.OnRowChanged(e)
            If (Not (Me.BI_PARAMETROSRowChangedEvent) Is Nothing) Then
                RaiseEvent BI_PARAMETROSRowChanged(Me, New BI_PARAMETROSRowChangeEvent(CType(e.Row,BI_PARAMETROSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.BI_PARAMETROSRowChangingEvent) Is Nothing) Then
                RaiseEvent BI_PARAMETROSRowChanging(Me, New BI_PARAMETROSRowChangeEvent(CType(e.Row,BI_PARAMETROSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.BI_PARAMETROSRowDeletedEvent) Is Nothing) Then
                RaiseEvent BI_PARAMETROSRowDeleted(Me, New BI_PARAMETROSRowChangeEvent(CType(e.Row,BI_PARAMETROSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.BI_PARAMETROSRowDeletingEvent) Is Nothing) Then
                RaiseEvent BI_PARAMETROSRowDeleting(Me, New BI_PARAMETROSRowChangeEvent(CType(e.Row,BI_PARAMETROSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemoveBI_PARAMETROSRow(ByVal row As BI_PARAMETROSRow)
            ' Rows.Remove drops the row outright instead of marking it Deleted, so a data adapter
            ' update sends no delete for it.
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsBingo = New dsBingo()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' Any number of elements from the XML Schema namespace (zero or more) may precede the
            ' data. They are validated laxly.
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' MinOccurs 1 with MaxOccurs left at its default means exactly one diffgram element
            ' must follow the schema elements.
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            ' Pins the namespace attribute to the dataset's namespace, so a reader can match the
            ' payload to this typed dataset.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "BI_PARAMETROSDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Two schemas are treated as the same only if they serialize to identical bytes. A
            ' byte-equal copy already in the set is reused. A schema with the same target
            ' namespace but different content still gets added at the end.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' The dataset schema is written once into s1. Each candidate is then written
                    ' into s2 and compared against it.
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' s2 is truncated on every pass so bytes from a longer earlier candidate
                        ' cannot remain in the comparison.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' A length mismatch already rules out equality, so the byte loop runs only
                        ' for candidates of the same size.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' The loop body is empty because all the work happens in the
                            ' condition. It stops at the first differing byte or at the end of s1.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' s1 fully consumed means every byte matched. The schema is already in
                            ' xs, so the type returns without adding a duplicate.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' This runs on the early return inside the loop too, so both memory streams
                    ' are always closed.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when the namespace is absent, or when no same-namespace schema matched byte
            ' for byte.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class BI_LIBRERIASDataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_LIBRERIASRow)
        
        Private columnID_LIBRERIA As Global.System.Data.DataColumn
        
        Private columnID_CATALOGO As Global.System.Data.DataColumn
        
        Private columnNOMBRE As Global.System.Data.DataColumn
        
        Private columnPOSICION As Global.System.Data.DataColumn
        
        Private columnLIBRERIA As Global.System.Data.DataColumn
        
        Private columnARG1 As Global.System.Data.DataColumn
        
        Private columnARG2 As Global.System.Data.DataColumn
        
        Private columnARG3 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "BI_LIBRERIAS"
            ' BeginInit/EndInit bracket the column and constraint setup so it is applied as one
            ' initialization step.
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' Case sensitivity, locale and namespace are copied only when the source table
            ' overrides its dataset. Otherwise this table keeps inheriting them. The source table
            ' must belong to a DataSet, because table.DataSet is dereferenced here.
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
            ' The base constructor restores columns from the serialized data. InitVars then binds
            ' the typed column fields to them by name.
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ID_LIBRERIAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_LIBRERIA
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
        Public ReadOnly Property LIBRERIAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLIBRERIA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ARG1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnARG1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ARG2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnARG2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ARG3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnARG3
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As BI_LIBRERIASRow
            Get
                ' An index outside 0 to Count-1 throws from the underlying Rows collection.
                Return CType(Me.Rows(index),BI_LIBRERIASRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_LIBRERIASRowChanging As BI_LIBRERIASRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_LIBRERIASRowChanged As BI_LIBRERIASRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_LIBRERIASRowDeleting As BI_LIBRERIASRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_LIBRERIASRowDeleted As BI_LIBRERIASRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddBI_LIBRERIASRow(ByVal row As BI_LIBRERIASRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddBI_LIBRERIASRow(ByVal ID_LIBRERIA As Integer, ByVal parentBI_CATALOGOSRowByFK_BI_CATALOGOS_BI_LIBRERIAS As BI_CATALOGOSRow, ByVal NOMBRE As String, ByVal POSICION As Integer, ByVal LIBRERIA As String, ByVal ARG1 As String, ByVal ARG2 As String, ByVal ARG3 As String) As BI_LIBRERIASRow
            Dim rowBI_LIBRERIASRow As BI_LIBRERIASRow = CType(Me.NewRow,BI_LIBRERIASRow)
            ' The array order must match the column order in InitClass. Index 1 is ID_CATALOGO,
            ' which stays Nothing unless a parent catalogue row is given.
            Dim columnValuesArray() As Object = New Object() {ID_LIBRERIA, Nothing, NOMBRE, POSICION, LIBRERIA, ARG1, ARG2, ARG3}
            If (Not (parentBI_CATALOGOSRowByFK_BI_CATALOGOS_BI_LIBRERIAS) Is Nothing) Then
                ' The foreign key value is taken from the first column of the parent BI_CATALOGOS
                ' row. Passing Nothing as parent leaves ID_CATALOGO null, which this table
                ' permits.
                columnValuesArray(1) = parentBI_CATALOGOSRowByFK_BI_CATALOGOS_BI_LIBRERIAS(0)
            End If
            ' The array must have exactly one entry per column, eight here, or the assignment
            ' throws.
            rowBI_LIBRERIASRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBI_LIBRERIASRow)
            Return rowBI_LIBRERIASRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByID_LIBRERIA(ByVal ID_LIBRERIA As Integer) As BI_LIBRERIASRow
            ' Returns Nothing when no row has that ID. The lookup depends on ID_LIBRERIA being the
            ' primary key set in InitClass.
            Return CType(Me.Rows.Find(New Object() {ID_LIBRERIA}),BI_LIBRERIASRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The base Clone copies the schema, but the typed fields would still reference the
            ' original table's columns. InitVars rebinds them to the clone's own columns.
            Dim cln As BI_LIBRERIASDataTable = CType(MyBase.Clone,BI_LIBRERIASDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' The base class calls this when cloning or copying, so the result is a typed table
            ' and not a plain DataTable.
            Return New BI_LIBRERIASDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            ' Columns are looked up by name, so renaming a column in InitClass without changing it
            ' here leaves the field Nothing.
            Me.columnID_LIBRERIA = MyBase.Columns("ID_LIBRERIA")
            Me.columnID_CATALOGO = MyBase.Columns("ID_CATALOGO")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnPOSICION = MyBase.Columns("POSICION")
            Me.columnLIBRERIA = MyBase.Columns("LIBRERIA")
            Me.columnARG1 = MyBase.Columns("ARG1")
            Me.columnARG2 = MyBase.Columns("ARG2")
            Me.columnARG3 = MyBase.Columns("ARG3")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID_LIBRERIA = New Global.System.Data.DataColumn("ID_LIBRERIA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_LIBRERIA)
            Me.columnID_CATALOGO = New Global.System.Data.DataColumn("ID_CATALOGO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_CATALOGO)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnPOSICION = New Global.System.Data.DataColumn("POSICION", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOSICION)
            Me.columnLIBRERIA = New Global.System.Data.DataColumn("LIBRERIA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLIBRERIA)
            Me.columnARG1 = New Global.System.Data.DataColumn("ARG1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnARG1)
            Me.columnARG2 = New Global.System.Data.DataColumn("ARG2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnARG2)
            Me.columnARG3 = New Global.System.Data.DataColumn("ARG3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnARG3)
            ' As in BI_PARAMETROS, True makes ID_LIBRERIA the primary key that FindByID_LIBRERIA
            ' relies on.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID_LIBRERIA}, true))
            Me.columnID_LIBRERIA.AllowDBNull = false
            Me.columnID_LIBRERIA.Unique = true
            Me.columnNOMBRE.AllowDBNull = false
            Me.columnNOMBRE.DefaultValue = CType("",String)
            Me.columnNOMBRE.MaxLength = 100
            Me.columnPOSICION.AllowDBNull = false
            Me.columnPOSICION.DefaultValue = CType(-1,Integer)
            ' LIBRERIA is effectively unbounded (Int32.MaxValue characters). It is the only string
            ' column here without AllowDBNull = False, so it may hold DBNull.
            Me.columnLIBRERIA.MaxLength = 2147483647
            ' ARG1 to ARG3 default to an empty string and are capped at 200 characters each.
            ' Unused arguments are stored as "" and never as null.
            Me.columnARG1.AllowDBNull = false
            Me.columnARG1.DefaultValue = CType("",String)
            Me.columnARG1.MaxLength = 200
            Me.columnARG2.AllowDBNull = false
            Me.columnARG2.DefaultValue = CType("",String)
            Me.columnARG2.MaxLength = 200
            Me.columnARG3.AllowDBNull = false
            Me.columnARG3.DefaultValue = CType("",String)
            Me.columnARG3.MaxLength = 200
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewBI_LIBRERIASRow() As BI_LIBRERIASRow
            Return CType(Me.NewRow,BI_LIBRERIASRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BI_LIBRERIASRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BI_LIBRERIASRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            ' The typed BI_LIBRERIASRowChanged event fires only when at least one handler is
            ' attached, and always after the base RowChanged processing.
            If (Not (Me.BI_LIBRERIASRowChangedEvent) Is Nothing) Then
                RaiseEvent BI_LIBRERIASRowChanged(Me, New BI_LIBRERIASRowChangeEvent(CType(e.Row,BI_LIBRERIASRow), e.Action))
            End If
        End Sub
        
    End Class
    
End Class
