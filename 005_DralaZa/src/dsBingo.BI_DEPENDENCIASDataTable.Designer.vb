Option Strict Off
Option Explicit On

Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BI_DEPENDENCIASDataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_DEPENDENCIASRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddBI_DEPENDENCIASRow(ID_DEPENDENCIA As Integer, parentBI_INFORMESRowByFK_BI_INFORMES_BI_DEPENDENCIAS As BI_INFORMESRow, ID_ORIGEN As Integer, ID_DESTINO As Integer, NOMBRE As String, X0 As Integer, Y0 As Integer, X1 As Integer, Y1 As Integer, SOLO_ORIGEN_VISIBLE As Boolean, SOLO_HASTA_DESTINO As Boolean, AUTO_NOMBRE As Boolean) As BI_DEPENDENCIASRow
            Dim rowBI_DEPENDENCIASRow As BI_DEPENDENCIASRow = CType(Me.NewRow,BI_DEPENDENCIASRow)
            Dim columnValuesArray() As Object = New Object() {ID_DEPENDENCIA, Nothing, ID_ORIGEN, ID_DESTINO, NOMBRE, X0, Y0, X1, Y1, SOLO_ORIGEN_VISIBLE, SOLO_HASTA_DESTINO, AUTO_NOMBRE}
            If (Not (parentBI_INFORMESRowByFK_BI_INFORMES_BI_DEPENDENCIAS) Is Nothing) Then
                columnValuesArray(1) = parentBI_INFORMESRowByFK_BI_INFORMES_BI_DEPENDENCIAS(0)
            End If
            rowBI_DEPENDENCIASRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBI_DEPENDENCIASRow)
            Return rowBI_DEPENDENCIASRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByID_DEPENDENCIA(ID_DEPENDENCIA As Integer) As BI_DEPENDENCIASRow
            Return CType(Me.Rows.Find(New Object() {ID_DEPENDENCIA}),BI_DEPENDENCIASRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BI_DEPENDENCIASDataTable = CType(MyBase.Clone,BI_DEPENDENCIASDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BI_DEPENDENCIASDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID_DEPENDENCIA = MyBase.Columns("ID_DEPENDENCIA")
            Me.columnID_INFORME = MyBase.Columns("ID_INFORME")
            Me.columnID_ORIGEN = MyBase.Columns("ID_ORIGEN")
            Me.columnID_DESTINO = MyBase.Columns("ID_DESTINO")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnX0 = MyBase.Columns("X0")
            Me.columnY0 = MyBase.Columns("Y0")
            Me.columnX1 = MyBase.Columns("X1")
            Me.columnY1 = MyBase.Columns("Y1")
            Me.columnSOLO_ORIGEN_VISIBLE = MyBase.Columns("SOLO_ORIGEN_VISIBLE")
            Me.columnSOLO_HASTA_DESTINO = MyBase.Columns("SOLO_HASTA_DESTINO")
            Me.columnAUTO_NOMBRE = MyBase.Columns("AUTO_NOMBRE")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID_DEPENDENCIA = New Global.System.Data.DataColumn("ID_DEPENDENCIA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_DEPENDENCIA)
            Me.columnID_INFORME = New Global.System.Data.DataColumn("ID_INFORME", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_INFORME)
            Me.columnID_ORIGEN = New Global.System.Data.DataColumn("ID_ORIGEN", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_ORIGEN)
            Me.columnID_DESTINO = New Global.System.Data.DataColumn("ID_DESTINO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_DESTINO)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnX0 = New Global.System.Data.DataColumn("X0", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnX0)
            Me.columnY0 = New Global.System.Data.DataColumn("Y0", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnY0)
            Me.columnX1 = New Global.System.Data.DataColumn("X1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnX1)
            Me.columnY1 = New Global.System.Data.DataColumn("Y1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnY1)
            Me.columnSOLO_ORIGEN_VISIBLE = New Global.System.Data.DataColumn("SOLO_ORIGEN_VISIBLE", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSOLO_ORIGEN_VISIBLE)
            Me.columnSOLO_HASTA_DESTINO = New Global.System.Data.DataColumn("SOLO_HASTA_DESTINO", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSOLO_HASTA_DESTINO)
            Me.columnAUTO_NOMBRE = New Global.System.Data.DataColumn("AUTO_NOMBRE", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAUTO_NOMBRE)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID_DEPENDENCIA}, true))
            Me.columnID_DEPENDENCIA.AllowDBNull = false
            Me.columnID_DEPENDENCIA.Unique = true
            Me.columnNOMBRE.AllowDBNull = false
            Me.columnNOMBRE.DefaultValue = CType("",String)
            Me.columnNOMBRE.MaxLength = 100
            Me.columnX0.AllowDBNull = false
            Me.columnX0.DefaultValue = CType(50,Integer)
            Me.columnY0.AllowDBNull = false
            Me.columnY0.DefaultValue = CType(50,Integer)
            Me.columnX1.AllowDBNull = false
            Me.columnX1.DefaultValue = CType(50,Integer)
            Me.columnY1.AllowDBNull = false
            Me.columnY1.DefaultValue = CType(50,Integer)
            Me.columnSOLO_ORIGEN_VISIBLE.AllowDBNull = false
            Me.columnSOLO_ORIGEN_VISIBLE.DefaultValue = CType(false,Boolean)
            Me.columnSOLO_HASTA_DESTINO.AllowDBNull = false
            Me.columnSOLO_HASTA_DESTINO.DefaultValue = CType(false,Boolean)
            Me.columnAUTO_NOMBRE.AllowDBNull = false
            Me.columnAUTO_NOMBRE.DefaultValue = CType(true,Boolean)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewBI_DEPENDENCIASRow() As BI_DEPENDENCIASRow
            Return CType(Me.NewRow,BI_DEPENDENCIASRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BI_DEPENDENCIASRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BI_DEPENDENCIASRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.BI_DEPENDENCIASRowChangedEvent) Is Nothing) Then
                RaiseEvent BI_DEPENDENCIASRowChanged(Me, New BI_DEPENDENCIASRowChangeEvent(CType(e.Row,BI_DEPENDENCIASRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.BI_DEPENDENCIASRowChangingEvent) Is Nothing) Then
                RaiseEvent BI_DEPENDENCIASRowChanging(Me, New BI_DEPENDENCIASRowChangeEvent(CType(e.Row,BI_DEPENDENCIASRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.BI_DEPENDENCIASRowDeletedEvent) Is Nothing) Then
                RaiseEvent BI_DEPENDENCIASRowDeleted(Me, New BI_DEPENDENCIASRowChangeEvent(CType(e.Row,BI_DEPENDENCIASRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.BI_DEPENDENCIASRowDeletingEvent) Is Nothing) Then
                RaiseEvent BI_DEPENDENCIASRowDeleting(Me, New BI_DEPENDENCIASRowChangeEvent(CType(e.Row,BI_DEPENDENCIASRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemoveBI_DEPENDENCIASRow(row As BI_DEPENDENCIASRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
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
            attribute2.FixedValue = "BI_DEPENDENCIASDataTable"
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
    Partial Public Class BI_EXCEPCIONES_DEPENDENCIADataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_EXCEPCIONES_DEPENDENCIARow)
        
        Private columnID_EXCEPCION_DEPENDENCIA As Global.System.Data.DataColumn
        
        Private columnID_DEPENDENCIA As Global.System.Data.DataColumn
        
        Private columnID_FILTRO_CONSULTA As Global.System.Data.DataColumn
        
        Private columnID_OBJETO_CONSULTA As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "BI_EXCEPCIONES_DEPENDENCIA"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(table As Global.System.Data.DataTable)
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
        Protected Sub New(info As Global.System.Runtime.Serialization.SerializationInfo, context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ID_EXCEPCION_DEPENDENCIAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_EXCEPCION_DEPENDENCIA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ID_DEPENDENCIAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_DEPENDENCIA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ID_FILTRO_CONSULTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_FILTRO_CONSULTA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ID_OBJETO_CONSULTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_OBJETO_CONSULTA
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
        Public Default ReadOnly Property Item(index As Integer) As BI_EXCEPCIONES_DEPENDENCIARow
            Get
                Return CType(Me.Rows(index),BI_EXCEPCIONES_DEPENDENCIARow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_EXCEPCIONES_DEPENDENCIARowChanging As BI_EXCEPCIONES_DEPENDENCIARowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_EXCEPCIONES_DEPENDENCIARowChanged As BI_EXCEPCIONES_DEPENDENCIARowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_EXCEPCIONES_DEPENDENCIARowDeleting As BI_EXCEPCIONES_DEPENDENCIARowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_EXCEPCIONES_DEPENDENCIARowDeleted As BI_EXCEPCIONES_DEPENDENCIARowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddBI_EXCEPCIONES_DEPENDENCIARow(row As BI_EXCEPCIONES_DEPENDENCIARow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddBI_EXCEPCIONES_DEPENDENCIARow(ID_EXCEPCION_DEPENDENCIA As Integer, parentBI_DEPENDENCIASRowByFK_BI_DEPENDENCIAS_BI_EXCEPCIONES_DEPENDENCIA As BI_DEPENDENCIASRow, ID_FILTRO_CONSULTA As Integer, ID_OBJETO_CONSULTA As Integer) As BI_EXCEPCIONES_DEPENDENCIARow
            Dim rowBI_EXCEPCIONES_DEPENDENCIARow As BI_EXCEPCIONES_DEPENDENCIARow = CType(Me.NewRow,BI_EXCEPCIONES_DEPENDENCIARow)
            Dim columnValuesArray() As Object = New Object() {ID_EXCEPCION_DEPENDENCIA, Nothing, ID_FILTRO_CONSULTA, ID_OBJETO_CONSULTA}
            If (Not (parentBI_DEPENDENCIASRowByFK_BI_DEPENDENCIAS_BI_EXCEPCIONES_DEPENDENCIA) Is Nothing) Then
                columnValuesArray(1) = parentBI_DEPENDENCIASRowByFK_BI_DEPENDENCIAS_BI_EXCEPCIONES_DEPENDENCIA(0)
            End If
            rowBI_EXCEPCIONES_DEPENDENCIARow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBI_EXCEPCIONES_DEPENDENCIARow)
            Return rowBI_EXCEPCIONES_DEPENDENCIARow
        End Function
        
    End Class
    
End Class
