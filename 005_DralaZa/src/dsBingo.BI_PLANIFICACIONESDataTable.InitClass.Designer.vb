Option Strict Off
Option Explicit On

Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BI_PLANIFICACIONESDataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_PLANIFICACIONESRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID_PLANIFICACION = New Global.System.Data.DataColumn("ID_PLANIFICACION", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_PLANIFICACION)
            Me.columnID_USUARIO = New Global.System.Data.DataColumn("ID_USUARIO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_USUARIO)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnPOSICION = New Global.System.Data.DataColumn("POSICION", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOSICION)
            Me.columnFRECUENCIA = New Global.System.Data.DataColumn("FRECUENCIA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFRECUENCIA)
            Me.columnNUM_DIAS_DIARIO = New Global.System.Data.DataColumn("NUM_DIAS_DIARIO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUM_DIAS_DIARIO)
            Me.columnDIAS_SEMANA = New Global.System.Data.DataColumn("DIAS_SEMANA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDIAS_SEMANA)
            Me.columnDIAS_MES = New Global.System.Data.DataColumn("DIAS_MES", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDIAS_MES)
            Me.columnFECHA = New Global.System.Data.DataColumn("FECHA", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA)
            Me.columnHORA = New Global.System.Data.DataColumn("HORA", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHORA)
            Me.columnGUARDADO_EN_REPO = New Global.System.Data.DataColumn("GUARDADO_EN_REPO", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGUARDADO_EN_REPO)
            Me.columnRUTA_DOCUMENTO = New Global.System.Data.DataColumn("RUTA_DOCUMENTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRUTA_DOCUMENTO)
            Me.columnENVIAR_EMAIL = New Global.System.Data.DataColumn("ENVIAR_EMAIL", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnENVIAR_EMAIL)
            Me.columnEMAIL_DE = New Global.System.Data.DataColumn("EMAIL_DE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEMAIL_DE)
            Me.columnEMAIL_A = New Global.System.Data.DataColumn("EMAIL_A", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEMAIL_A)
            Me.columnEMAIL_ASUNTO = New Global.System.Data.DataColumn("EMAIL_ASUNTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEMAIL_ASUNTO)
            Me.columnEMAIL_CONTENIDO = New Global.System.Data.DataColumn("EMAIL_CONTENIDO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEMAIL_CONTENIDO)
            Me.columnADJUNTAR_DOCUMENTO = New Global.System.Data.DataColumn("ADJUNTAR_DOCUMENTO", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnADJUNTAR_DOCUMENTO)
            Me.columnACTIVA = New Global.System.Data.DataColumn("ACTIVA", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnACTIVA)
            Me.columnFECHA_INICIO_ULTIMA_ACTUALIZACION = New Global.System.Data.DataColumn("FECHA_INICIO_ULTIMA_ACTUALIZACION", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_INICIO_ULTIMA_ACTUALIZACION)
            Me.columnFECHA_FIN_ULTIMA_ACTUALIZACION = New Global.System.Data.DataColumn("FECHA_FIN_ULTIMA_ACTUALIZACION", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_FIN_ULTIMA_ACTUALIZACION)
            Me.columnOK_ULTIMA_ACTUALIZACION = New Global.System.Data.DataColumn("OK_ULTIMA_ACTUALIZACION", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOK_ULTIMA_ACTUALIZACION)
            Me.columnFECHA_PROXIMA_ACTUALIZACION = New Global.System.Data.DataColumn("FECHA_PROXIMA_ACTUALIZACION", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_PROXIMA_ACTUALIZACION)
            Me.columnID_DOCUMENTO = New Global.System.Data.DataColumn("ID_DOCUMENTO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_DOCUMENTO)
            Me.columnACTUALIZACION_EN_MARCHA = New Global.System.Data.DataColumn("ACTUALIZACION_EN_MARCHA", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnACTUALIZACION_EN_MARCHA)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID_PLANIFICACION}, true))
            Me.columnID_PLANIFICACION.AllowDBNull = false
            Me.columnID_PLANIFICACION.Unique = true
            Me.columnNOMBRE.AllowDBNull = false
            Me.columnNOMBRE.DefaultValue = CType("", String)
            Me.columnNOMBRE.MaxLength = 1000
            Me.columnPOSICION.AllowDBNull = false
            Me.columnPOSICION.DefaultValue = CType(-1,Integer)
            Me.columnFRECUENCIA.AllowDBNull = false
            Me.columnFRECUENCIA.DefaultValue = CType("",String)
            Me.columnFRECUENCIA.MaxLength = 25
            Me.columnNUM_DIAS_DIARIO.AllowDBNull = false
            Me.columnNUM_DIAS_DIARIO.DefaultValue = CType(1,Integer)
            Me.columnDIAS_SEMANA.AllowDBNull = false
            Me.columnDIAS_SEMANA.DefaultValue = CType("",String)
            Me.columnDIAS_SEMANA.MaxLength = 100
            Me.columnDIAS_MES.AllowDBNull = false
            Me.columnDIAS_MES.DefaultValue = CType("",String)
            Me.columnDIAS_MES.MaxLength = 100
            Me.columnGUARDADO_EN_REPO.AllowDBNull = false
            Me.columnGUARDADO_EN_REPO.DefaultValue = CType(true,Boolean)
            Me.columnRUTA_DOCUMENTO.AllowDBNull = false
            Me.columnRUTA_DOCUMENTO.DefaultValue = CType("",String)
            Me.columnRUTA_DOCUMENTO.MaxLength = 1000
            Me.columnENVIAR_EMAIL.AllowDBNull = false
            Me.columnENVIAR_EMAIL.DefaultValue = CType(false,Boolean)
            Me.columnEMAIL_DE.AllowDBNull = false
            Me.columnEMAIL_DE.DefaultValue = CType("",String)
            Me.columnEMAIL_DE.MaxLength = 100
            Me.columnEMAIL_A.AllowDBNull = false
            Me.columnEMAIL_A.DefaultValue = CType("",String)
            Me.columnEMAIL_A.MaxLength = 100
            Me.columnEMAIL_ASUNTO.AllowDBNull = false
            Me.columnEMAIL_ASUNTO.DefaultValue = CType("",String)
            Me.columnEMAIL_ASUNTO.MaxLength = 1000
            Me.columnEMAIL_CONTENIDO.AllowDBNull = false
            Me.columnEMAIL_CONTENIDO.DefaultValue = CType("",String)
            Me.columnEMAIL_CONTENIDO.MaxLength = 100
            Me.columnADJUNTAR_DOCUMENTO.AllowDBNull = false
            Me.columnADJUNTAR_DOCUMENTO.DefaultValue = CType(true,Boolean)
            Me.columnACTIVA.AllowDBNull = false
            Me.columnACTIVA.DefaultValue = CType(false,Boolean)
            Me.columnOK_ULTIMA_ACTUALIZACION.AllowDBNull = false
            Me.columnOK_ULTIMA_ACTUALIZACION.DefaultValue = CType(false,Boolean)
            Me.columnID_DOCUMENTO.AllowDBNull = false
            Me.columnID_DOCUMENTO.DefaultValue = CType(0,Integer)
            Me.columnACTUALIZACION_EN_MARCHA.AllowDBNull = false
            Me.columnACTUALIZACION_EN_MARCHA.DefaultValue = CType(false,Boolean)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewBI_PLANIFICACIONESRow() As BI_PLANIFICACIONESRow
            Return CType(Me.NewRow,BI_PLANIFICACIONESRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BI_PLANIFICACIONESRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BI_PLANIFICACIONESRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent BI_PLANIFICACIONESRowChanged(Me, New BI_PLANIFICACIONESRowChangeEvent(CType(e.Row,BI_PLANIFICACIONESRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent BI_PLANIFICACIONESRowChanging(Me, New BI_PLANIFICACIONESRowChangeEvent(CType(e.Row,BI_PLANIFICACIONESRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent BI_PLANIFICACIONESRowDeleted(Me, New BI_PLANIFICACIONESRowChangeEvent(CType(e.Row,BI_PLANIFICACIONESRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent BI_PLANIFICACIONESRowDeleting(Me, New BI_PLANIFICACIONESRowChangeEvent(CType(e.Row,BI_PLANIFICACIONESRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemoveBI_PLANIFICACIONESRow(ByVal row As BI_PLANIFICACIONESRow)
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
            attribute2.FixedValue = "BI_PLANIFICACIONESDataTable"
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
    Partial Public Class BI_TECNOLOGIASDataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_TECNOLOGIASRow)
        
        Private columnID_TECNOLOGIA As Global.System.Data.DataColumn
        
        Private columnID_REPOSITORIO As Global.System.Data.DataColumn
        
        Private columnNOMBRE As Global.System.Data.DataColumn
        
        Private columnCONNECTION_STRING As Global.System.Data.DataColumn
        
        Private columnOBTENER_CAMPOS_DE_SISTEMA As Global.System.Data.DataColumn
        
        Private columnTIPO_PROVEEDOR As Global.System.Data.DataColumn
        
        Private columnANSI_92 As Global.System.Data.DataColumn
        
        Private columnFORMATO_FECHA As Global.System.Data.DataColumn
        
        Private columnBASE_DATOS_ES_ARCHIVO As Global.System.Data.DataColumn
        
        Private columnADMITE_WITH As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "BI_TECNOLOGIAS"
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
        Public ReadOnly Property ID_TECNOLOGIAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_TECNOLOGIA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ID_REPOSITORIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_REPOSITORIO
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
        Public ReadOnly Property CONNECTION_STRINGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCONNECTION_STRING
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property OBTENER_CAMPOS_DE_SISTEMAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOBTENER_CAMPOS_DE_SISTEMA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TIPO_PROVEEDORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_PROVEEDOR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ANSI_92Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnANSI_92
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property FORMATO_FECHAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFORMATO_FECHA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property BASE_DATOS_ES_ARCHIVOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBASE_DATOS_ES_ARCHIVO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ADMITE_WITHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnADMITE_WITH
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As BI_TECNOLOGIASRow
            Get
                Return CType(Me.Rows(index),BI_TECNOLOGIASRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_TECNOLOGIASRowChanging As BI_TECNOLOGIASRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_TECNOLOGIASRowChanged As BI_TECNOLOGIASRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_TECNOLOGIASRowDeleting As BI_TECNOLOGIASRowChangeEventHandler
        
    End Class
    
End Class
