Option Strict Off
Option Explicit On

Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BI_FORMATOS_CONDICIONALESDataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_FORMATOS_CONDICIONALESRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByID_FORMATO_CONDICIONAL(ByVal ID_FORMATO_CONDICIONAL As Integer) As BI_FORMATOS_CONDICIONALESRow
            Return CType(Me.Rows.Find(New Object() {ID_FORMATO_CONDICIONAL}),BI_FORMATOS_CONDICIONALESRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BI_FORMATOS_CONDICIONALESDataTable = CType(MyBase.Clone,BI_FORMATOS_CONDICIONALESDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BI_FORMATOS_CONDICIONALESDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID_FORMATO_CONDICIONAL = MyBase.Columns("ID_FORMATO_CONDICIONAL")
            Me.columnID_OBJETO_CONSULTA = MyBase.Columns("ID_OBJETO_CONSULTA")
            Me.columnID_INDICADOR = MyBase.Columns("ID_INDICADOR")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnPOSICION = MyBase.Columns("POSICION")
            Me.columnFORMULA = MyBase.Columns("FORMULA")
            Me.columnCOLOR_FONDO = MyBase.Columns("COLOR_FONDO")
            Me.columnCOLOR_LETRA = MyBase.Columns("COLOR_LETRA")
            Me.columnCOLOR_MIN = MyBase.Columns("COLOR_MIN")
            Me.columnCOLOR_MEDIO = MyBase.Columns("COLOR_MEDIO")
            Me.columnCOLOR_MAX = MyBase.Columns("COLOR_MAX")
            Me.columnTIPO_FORMATO = MyBase.Columns("TIPO_FORMATO")
            Me.columnTIPO_ESCALA = MyBase.Columns("TIPO_ESCALA")
            Me.columnTIPO_TOPBOTTOM = MyBase.Columns("TIPO_TOPBOTTOM")
            Me.columnSUBTIPO_TOPBOTTOM = MyBase.Columns("SUBTIPO_TOPBOTTOM")
            Me.columnTIPO_INTERVALO = MyBase.Columns("TIPO_INTERVALO")
            Me.columnINTERVALO_MIN = MyBase.Columns("INTERVALO_MIN")
            Me.columnINTERVALO_MAX = MyBase.Columns("INTERVALO_MAX")
            Me.columnVALOR_TOPBOTTOM = MyBase.Columns("VALOR_TOPBOTTOM")
            Me.columnVALOR_MIN = MyBase.Columns("VALOR_MIN")
            Me.columnVALOR_MEDIO = MyBase.Columns("VALOR_MEDIO")
            Me.columnVALOR_MAX = MyBase.Columns("VALOR_MAX")
            Me.columnCOLOREAR_ABAJO = MyBase.Columns("COLOREAR_ABAJO")
            Me.columnCOLOREAR_ARRIBA = MyBase.Columns("COLOREAR_ARRIBA")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID_FORMATO_CONDICIONAL = New Global.System.Data.DataColumn("ID_FORMATO_CONDICIONAL", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_FORMATO_CONDICIONAL)
            Me.columnID_OBJETO_CONSULTA = New Global.System.Data.DataColumn("ID_OBJETO_CONSULTA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_OBJETO_CONSULTA)
            Me.columnID_INDICADOR = New Global.System.Data.DataColumn("ID_INDICADOR", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_INDICADOR)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnPOSICION = New Global.System.Data.DataColumn("POSICION", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOSICION)
            Me.columnFORMULA = New Global.System.Data.DataColumn("FORMULA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFORMULA)
            Me.columnCOLOR_FONDO = New Global.System.Data.DataColumn("COLOR_FONDO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOLOR_FONDO)
            Me.columnCOLOR_LETRA = New Global.System.Data.DataColumn("COLOR_LETRA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOLOR_LETRA)
            Me.columnCOLOR_MIN = New Global.System.Data.DataColumn("COLOR_MIN", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOLOR_MIN)
            Me.columnCOLOR_MEDIO = New Global.System.Data.DataColumn("COLOR_MEDIO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOLOR_MEDIO)
            Me.columnCOLOR_MAX = New Global.System.Data.DataColumn("COLOR_MAX", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOLOR_MAX)
            Me.columnTIPO_FORMATO = New Global.System.Data.DataColumn("TIPO_FORMATO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_FORMATO)
            Me.columnTIPO_ESCALA = New Global.System.Data.DataColumn("TIPO_ESCALA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_ESCALA)
            Me.columnTIPO_TOPBOTTOM = New Global.System.Data.DataColumn("TIPO_TOPBOTTOM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_TOPBOTTOM)
            Me.columnSUBTIPO_TOPBOTTOM = New Global.System.Data.DataColumn("SUBTIPO_TOPBOTTOM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUBTIPO_TOPBOTTOM)
            Me.columnTIPO_INTERVALO = New Global.System.Data.DataColumn("TIPO_INTERVALO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_INTERVALO)
            Me.columnINTERVALO_MIN = New Global.System.Data.DataColumn("INTERVALO_MIN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnINTERVALO_MIN)
            Me.columnINTERVALO_MAX = New Global.System.Data.DataColumn("INTERVALO_MAX", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnINTERVALO_MAX)
            Me.columnVALOR_TOPBOTTOM = New Global.System.Data.DataColumn("VALOR_TOPBOTTOM", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVALOR_TOPBOTTOM)
            Me.columnVALOR_MIN = New Global.System.Data.DataColumn("VALOR_MIN", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVALOR_MIN)
            Me.columnVALOR_MEDIO = New Global.System.Data.DataColumn("VALOR_MEDIO", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVALOR_MEDIO)
            Me.columnVALOR_MAX = New Global.System.Data.DataColumn("VALOR_MAX", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVALOR_MAX)
            Me.columnCOLOREAR_ABAJO = New Global.System.Data.DataColumn("COLOREAR_ABAJO", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOLOREAR_ABAJO)
            Me.columnCOLOREAR_ARRIBA = New Global.System.Data.DataColumn("COLOREAR_ARRIBA", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOLOREAR_ARRIBA)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID_FORMATO_CONDICIONAL}, true))
            Me.columnID_FORMATO_CONDICIONAL.AllowDBNull = false
            Me.columnID_FORMATO_CONDICIONAL.Unique = true
            Me.columnNOMBRE.AllowDBNull = false
            Me.columnNOMBRE.DefaultValue = CType("",String)
            Me.columnNOMBRE.MaxLength = 100
            Me.columnPOSICION.AllowDBNull = false
            Me.columnPOSICION.DefaultValue = CType(-1,Integer)
            Me.columnFORMULA.AllowDBNull = false
            Me.columnFORMULA.DefaultValue = CType("",String)
            Me.columnFORMULA.MaxLength = 1000
            Me.columnCOLOR_FONDO.AllowDBNull = false
            Me.columnCOLOR_FONDO.DefaultValue = CType(Integer.MinValue,Integer)
            Me.columnCOLOR_LETRA.AllowDBNull = false
            Me.columnCOLOR_LETRA.DefaultValue = CType(Integer.MinValue,Integer)
            Me.columnCOLOR_MIN.AllowDBNull = false
            Me.columnCOLOR_MIN.DefaultValue = CType(Integer.MinValue,Integer)
            Me.columnCOLOR_MEDIO.AllowDBNull = false
            Me.columnCOLOR_MEDIO.DefaultValue = CType(Integer.MinValue,Integer)
            Me.columnCOLOR_MAX.AllowDBNull = false
            Me.columnCOLOR_MAX.DefaultValue = CType(Integer.MinValue,Integer)
            Me.columnTIPO_FORMATO.AllowDBNull = false
            Me.columnTIPO_FORMATO.DefaultValue = CType("",String)
            Me.columnTIPO_FORMATO.MaxLength = 25
            Me.columnTIPO_ESCALA.AllowDBNull = false
            Me.columnTIPO_ESCALA.DefaultValue = CType("",String)
            Me.columnTIPO_ESCALA.MaxLength = 25
            Me.columnTIPO_TOPBOTTOM.AllowDBNull = false
            Me.columnTIPO_TOPBOTTOM.DefaultValue = CType("",String)
            Me.columnTIPO_TOPBOTTOM.MaxLength = 25
            Me.columnSUBTIPO_TOPBOTTOM.AllowDBNull = false
            Me.columnSUBTIPO_TOPBOTTOM.DefaultValue = CType("",String)
            Me.columnSUBTIPO_TOPBOTTOM.MaxLength = 25
            Me.columnTIPO_INTERVALO.AllowDBNull = false
            Me.columnTIPO_INTERVALO.DefaultValue = CType("",String)
            Me.columnTIPO_INTERVALO.MaxLength = 25
            Me.columnINTERVALO_MIN.AllowDBNull = false
            Me.columnINTERVALO_MIN.DefaultValue = CType("",String)
            Me.columnINTERVALO_MIN.MaxLength = 100
            Me.columnINTERVALO_MAX.AllowDBNull = false
            Me.columnINTERVALO_MAX.DefaultValue = CType("",String)
            Me.columnINTERVALO_MAX.MaxLength = 100
            Me.columnVALOR_TOPBOTTOM.AllowDBNull = false
            Me.columnVALOR_TOPBOTTOM.DefaultValue = CType(3,Single)
            Me.columnVALOR_MIN.AllowDBNull = false
            Me.columnVALOR_MIN.DefaultValue = CType(0,Single)
            Me.columnVALOR_MEDIO.AllowDBNull = false
            Me.columnVALOR_MEDIO.DefaultValue = CType(50,Single)
            Me.columnVALOR_MAX.AllowDBNull = false
            Me.columnVALOR_MAX.DefaultValue = CType(100,Single)
            Me.columnCOLOREAR_ABAJO.AllowDBNull = false
            Me.columnCOLOREAR_ABAJO.DefaultValue = CType(true,Boolean)
            Me.columnCOLOREAR_ARRIBA.AllowDBNull = false
            Me.columnCOLOREAR_ARRIBA.DefaultValue = CType(true,Boolean)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewBI_FORMATOS_CONDICIONALESRow() As BI_FORMATOS_CONDICIONALESRow
            Return CType(Me.NewRow,BI_FORMATOS_CONDICIONALESRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BI_FORMATOS_CONDICIONALESRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BI_FORMATOS_CONDICIONALESRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.BI_FORMATOS_CONDICIONALESRowChangedEvent) Is Nothing) Then
                RaiseEvent BI_FORMATOS_CONDICIONALESRowChanged(Me, New BI_FORMATOS_CONDICIONALESRowChangeEvent(CType(e.Row,BI_FORMATOS_CONDICIONALESRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.BI_FORMATOS_CONDICIONALESRowChangingEvent) Is Nothing) Then
                RaiseEvent BI_FORMATOS_CONDICIONALESRowChanging(Me, New BI_FORMATOS_CONDICIONALESRowChangeEvent(CType(e.Row,BI_FORMATOS_CONDICIONALESRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.BI_FORMATOS_CONDICIONALESRowDeletedEvent) Is Nothing) Then
                RaiseEvent BI_FORMATOS_CONDICIONALESRowDeleted(Me, New BI_FORMATOS_CONDICIONALESRowChangeEvent(CType(e.Row,BI_FORMATOS_CONDICIONALESRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.BI_FORMATOS_CONDICIONALESRowDeletingEvent) Is Nothing) Then
                RaiseEvent BI_FORMATOS_CONDICIONALESRowDeleting(Me, New BI_FORMATOS_CONDICIONALESRowChangeEvent(CType(e.Row,BI_FORMATOS_CONDICIONALESRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemoveBI_FORMATOS_CONDICIONALESRow(ByVal row As BI_FORMATOS_CONDICIONALESRow)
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
            attribute2.FixedValue = "BI_FORMATOS_CONDICIONALESDataTable"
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
    Partial Public Class BI_JERARQUIAS_CONSULTADataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_JERARQUIAS_CONSULTARow)
        
        Private columnID_JERARQUIA_CONSULTA As Global.System.Data.DataColumn
        
        Private columnID_OBJETO_CONSULTA As Global.System.Data.DataColumn
        
        Private columnID_OBJETO As Global.System.Data.DataColumn
        
        Private columnPOSICION As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "BI_JERARQUIAS_CONSULTA"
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
        Public ReadOnly Property ID_JERARQUIA_CONSULTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_JERARQUIA_CONSULTA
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
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ID_OBJETOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_OBJETO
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
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As BI_JERARQUIAS_CONSULTARow
            Get
                Return CType(Me.Rows(index),BI_JERARQUIAS_CONSULTARow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_JERARQUIAS_CONSULTARowChanging As BI_JERARQUIAS_CONSULTARowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_JERARQUIAS_CONSULTARowChanged As BI_JERARQUIAS_CONSULTARowChangeEventHandler
        
    End Class
    
End Class
