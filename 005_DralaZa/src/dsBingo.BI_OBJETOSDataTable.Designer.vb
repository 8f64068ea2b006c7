Option Strict Off
Option Explicit On

Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BI_TABLAS_EN_HOJASDataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_TABLAS_EN_HOJASRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID_TABLA_EN_HOJA = New Global.System.Data.DataColumn("ID_TABLA_EN_HOJA", GetType(System.Int32), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_TABLA_EN_HOJA)
            Me.columnID_HOJA = New Global.System.Data.DataColumn("ID_HOJA", GetType(System.Int32), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_HOJA)
            Me.columnID_TABLA = New Global.System.Data.DataColumn("ID_TABLA", GetType(System.Int32), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_TABLA)
            Me.columnX = New Global.System.Data.DataColumn("X", GetType(System.Int32), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnX)
            Me.columnY = New Global.System.Data.DataColumn("Y", GetType(System.Int32), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnY)
            Me.columnTIPO_PRESENTACION_TABLA = New Global.System.Data.DataColumn("TIPO_PRESENTACION_TABLA", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_PRESENTACION_TABLA)
            Me.columnFECHA_CREACION = New Global.System.Data.DataColumn("FECHA_CREACION", GetType(System.DateTime), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_CREACION)
            Me.columnFECHA_MODIFICACION = New Global.System.Data.DataColumn("FECHA_MODIFICACION", GetType(System.DateTime), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_MODIFICACION)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnANCHO = New Global.System.Data.DataColumn("ANCHO", GetType(System.Int32), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnANCHO)
            Me.columnALTO = New Global.System.Data.DataColumn("ALTO", GetType(System.Int32), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALTO)
            Me.columnOCULTAR_CAMPOS = New Global.System.Data.DataColumn("OCULTAR_CAMPOS", GetType(System.Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOCULTAR_CAMPOS)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID_TABLA_EN_HOJA}, true))
            Me.columnID_TABLA_EN_HOJA.AllowDBNull = false
            Me.columnID_TABLA_EN_HOJA.Unique = true
            Me.columnX.AllowDBNull = false
            Me.columnX.DefaultValue = CType(0,Object)
            Me.columnY.AllowDBNull = false
            Me.columnY.DefaultValue = CType(0,Object)
            Me.columnTIPO_PRESENTACION_TABLA.AllowDBNull = false
            Me.columnTIPO_PRESENTACION_TABLA.DefaultValue = CType("",String)
            Me.columnTIPO_PRESENTACION_TABLA.MaxLength = 25
            Me.columnDESCRIPCION.AllowDBNull = false
            Me.columnDESCRIPCION.DefaultValue = CType("",String)
            Me.columnDESCRIPCION.MaxLength = 1000
            Me.columnANCHO.AllowDBNull = false
            Me.columnANCHO.DefaultValue = CType(100,Object)
            Me.columnALTO.AllowDBNull = false
            Me.columnALTO.DefaultValue = CType(100,Object)
            Me.columnOCULTAR_CAMPOS.AllowDBNull = false
            Me.columnOCULTAR_CAMPOS.DefaultValue = CType(false,Object)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewBI_TABLAS_EN_HOJASRow() As BI_TABLAS_EN_HOJASRow
            Return CType(Me.NewRow,BI_TABLAS_EN_HOJASRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BI_TABLAS_EN_HOJASRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BI_TABLAS_EN_HOJASRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.BI_TABLAS_EN_HOJASRowChangedEvent) Is Nothing) Then
                RaiseEvent BI_TABLAS_EN_HOJASRowChanged(Me, New BI_TABLAS_EN_HOJASRowChangeEvent(CType(e.Row,BI_TABLAS_EN_HOJASRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.BI_TABLAS_EN_HOJASRowChangingEvent) Is Nothing) Then
                RaiseEvent BI_TABLAS_EN_HOJASRowChanging(Me, New BI_TABLAS_EN_HOJASRowChangeEvent(CType(e.Row,BI_TABLAS_EN_HOJASRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.BI_TABLAS_EN_HOJASRowDeletedEvent) Is Nothing) Then
                RaiseEvent BI_TABLAS_EN_HOJASRowDeleted(Me, New BI_TABLAS_EN_HOJASRowChangeEvent(CType(e.Row,BI_TABLAS_EN_HOJASRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.BI_TABLAS_EN_HOJASRowDeletingEvent) Is Nothing) Then
                RaiseEvent BI_TABLAS_EN_HOJASRowDeleting(Me, New BI_TABLAS_EN_HOJASRowChangeEvent(CType(e.Row,BI_TABLAS_EN_HOJASRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemoveBI_TABLAS_EN_HOJASRow(ByVal row As BI_TABLAS_EN_HOJASRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As dsBingo = New dsBingo
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "BI_TABLAS_EN_HOJASDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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
    Partial Public Class BI_OBJETOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_OBJETOSRow)
        
        Private columnID_OBJETO As Global.System.Data.DataColumn
        
        Private columnID_CATALOGO As Global.System.Data.DataColumn
        
        Private columnID_CAMPO As Global.System.Data.DataColumn
        
        Private columnID_OBJETO_ORIGEN As Global.System.Data.DataColumn
        
        Private columnID_OBJETO_ORDER_BY As Global.System.Data.DataColumn
        
        Private columnID_OBJETO_PK As Global.System.Data.DataColumn
        
        Private columnID_TABLA_ADICIONAL As Global.System.Data.DataColumn
        
        Private columnNOMBRE As Global.System.Data.DataColumn
        
        Private columnPOSICION As Global.System.Data.DataColumn
        
        Private columnTIPO_OBJETO As Global.System.Data.DataColumn
        
        Private columnAUTOSELECT As Global.System.Data.DataColumn
        
        Private columnCLAUSULA_SELECT As Global.System.Data.DataColumn
        
        Private columnCLAUSULA_WHERE As Global.System.Data.DataColumn
        
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        
        Private columnTIPO_DATO As Global.System.Data.DataColumn
        
        Private columnAUTO_TIPO_DATO_DB As Global.System.Data.DataColumn
        
        Private columnTIPO_DATO_DB As Global.System.Data.DataColumn
        
        Private columnLONGITUD_DATO As Global.System.Data.DataColumn
        
        Private columnPRECISION_DATO As Global.System.Data.DataColumn
        
        Private columnMANTENER_LOV As Global.System.Data.DataColumn
        
        Private columnRECURSO_ICONO As Global.System.Data.DataColumn
        
        Private columnNOMBRE_ETL As Global.System.Data.DataColumn
        
        Private columnNOMBRE_CORTO As Global.System.Data.DataColumn
        
        Private columnAUTO_NOMBRE_CORTO As Global.System.Data.DataColumn
        
        Private columnAUTO_NOMBRE_ETL As Global.System.Data.DataColumn
        
        Private columnFORMATO As Global.System.Data.DataColumn
        
        Private columnTIPO_DIMENSION_TIEMPO As Global.System.Data.DataColumn
        
        Private columnACTUALIZAR_LOV_CADA_VEZ As Global.System.Data.DataColumn
        
        Private columnES_DIMENSION_GEOGRAFICA As Global.System.Data.DataColumn
        
        Private columnCLAUSULA_DIM_GEOGRAFICA As Global.System.Data.DataColumn
        
        Private columnOCULTADO As Global.System.Data.DataColumn
        
        Private columnFILTRAR_OBJETO As Global.System.Data.DataColumn
        
        Private columnID_OBJETO_PADRE As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "BI_OBJETOS"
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
        Public ReadOnly Property ID_OBJETOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_OBJETO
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
        Public ReadOnly Property ID_CAMPOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_CAMPO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ID_OBJETO_ORIGENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_OBJETO_ORIGEN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ID_OBJETO_ORDER_BYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_OBJETO_ORDER_BY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ID_OBJETO_PKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_OBJETO_PK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ID_TABLA_ADICIONALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_TABLA_ADICIONAL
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
        Public ReadOnly Property TIPO_OBJETOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_OBJETO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property AUTOSELECTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAUTOSELECT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property CLAUSULA_SELECTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCLAUSULA_SELECT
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
        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TIPO_DATOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_DATO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property AUTO_TIPO_DATO_DBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAUTO_TIPO_DATO_DB
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TIPO_DATO_DBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_DATO_DB
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property LONGITUD_DATOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLONGITUD_DATO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property PRECISION_DATOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRECISION_DATO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property MANTENER_LOVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMANTENER_LOV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property RECURSO_ICONOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRECURSO_ICONO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property NOMBRE_ETLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOMBRE_ETL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property NOMBRE_CORTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOMBRE_CORTO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property AUTO_NOMBRE_CORTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAUTO_NOMBRE_CORTO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property AUTO_NOMBRE_ETLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAUTO_NOMBRE_ETL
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
        Public ReadOnly Property TIPO_DIMENSION_TIEMPOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_DIMENSION_TIEMPO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ACTUALIZAR_LOV_CADA_VEZColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnACTUALIZAR_LOV_CADA_VEZ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ES_DIMENSION_GEOGRAFICAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnES_DIMENSION_GEOGRAFICA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property CLAUSULA_DIM_GEOGRAFICAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCLAUSULA_DIM_GEOGRAFICA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property OCULTADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOCULTADO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property FILTRAR_OBJETOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFILTRAR_OBJETO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ID_OBJETO_PADREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_OBJETO_PADRE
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As BI_OBJETOSRow
            Get
                Return CType(Me.Rows(index),BI_OBJETOSRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_OBJETOSRowChanging As BI_OBJETOSRowChangeEventHandler
        
    End Class
    
End Class
