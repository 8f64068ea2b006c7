Option Strict Off
Option Explicit On

Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BI_PANELESDataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_PANELESRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID_PANEL = New Global.System.Data.DataColumn("ID_PANEL", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_PANEL)
            Me.columnID_INFORME = New Global.System.Data.DataColumn("ID_INFORME", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_INFORME)
            Me.columnID_CATALOGO = New Global.System.Data.DataColumn("ID_CATALOGO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_CATALOGO)
            Me.columnID_PANEL_ACTUALIZAR = New Global.System.Data.DataColumn("ID_PANEL_ACTUALIZAR", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_PANEL_ACTUALIZAR)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnPOSICION = New Global.System.Data.DataColumn("POSICION", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOSICION)
            Me.columnTIPO_PRESENTACION = New Global.System.Data.DataColumn("TIPO_PRESENTACION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_PRESENTACION)
            Me.columnFECHA_CREACION = New Global.System.Data.DataColumn("FECHA_CREACION", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_CREACION)
            Me.columnFECHA_MODIFICACION = New Global.System.Data.DataColumn("FECHA_MODIFICACION", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_MODIFICACION)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnANCHO_APLICACION = New Global.System.Data.DataColumn("ANCHO_APLICACION", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnANCHO_APLICACION)
            Me.columnALTO_APLICACION = New Global.System.Data.DataColumn("ALTO_APLICACION", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALTO_APLICACION)
            Me.columnTIPO_DIVISION = New Global.System.Data.DataColumn("TIPO_DIVISION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_DIVISION)
            Me.columnES_BASE = New Global.System.Data.DataColumn("ES_BASE", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnES_BASE)
            Me.columnAUTOACTUALIZAR = New Global.System.Data.DataColumn("AUTOACTUALIZAR", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAUTOACTUALIZAR)
            Me.columnMIN_SELECCION = New Global.System.Data.DataColumn("MIN_SELECCION", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMIN_SELECCION)
            Me.columnMAX_SELECCION = New Global.System.Data.DataColumn("MAX_SELECCION", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMAX_SELECCION)
            Me.columnOCULTAR = New Global.System.Data.DataColumn("OCULTAR", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOCULTAR)
            Me.columnHABILITAR_ACCIONES = New Global.System.Data.DataColumn("HABILITAR_ACCIONES", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHABILITAR_ACCIONES)
            Me.columnPERMITIR_DELETE = New Global.System.Data.DataColumn("PERMITIR_DELETE", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPERMITIR_DELETE)
            Me.columnACTUALIZAR_PANEL = New Global.System.Data.DataColumn("ACTUALIZAR_PANEL", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnACTUALIZAR_PANEL)
            Me.columnPERMITIR_INSERT = New Global.System.Data.DataColumn("PERMITIR_INSERT", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPERMITIR_INSERT)
            Me.columnTIPO_TRATAMIENTO_CAMBIOS = New Global.System.Data.DataColumn("TIPO_TRATAMIENTO_CAMBIOS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_TRATAMIENTO_CAMBIOS)
            Me.columnAUTONOMBRE = New Global.System.Data.DataColumn("AUTONOMBRE", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAUTONOMBRE)
            Me.columnES_PANEL_AD_HOC_PRINICPAL = New Global.System.Data.DataColumn("ES_PANEL_AD_HOC_PRINICPAL", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnES_PANEL_AD_HOC_PRINICPAL)
            Me.columnSTAR_SIZE = New Global.System.Data.DataColumn("STAR_SIZE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTAR_SIZE)
            Me.columnLOCALIZACION_PESTANYAS = New Global.System.Data.DataColumn("LOCALIZACION_PESTANYAS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLOCALIZACION_PESTANYAS)
            Me.columnPERMITIR_ORDENACION = New Global.System.Data.DataColumn("PERMITIR_ORDENACION", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPERMITIR_ORDENACION)
            Me.columnPANEL_BLOQUEADO = New Global.System.Data.DataColumn("PANEL_BLOQUEADO", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPANEL_BLOQUEADO)
            Me.columnTIPO_TAMANYO_COLUMNA = New Global.System.Data.DataColumn("TIPO_TAMANYO_COLUMNA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_TAMANYO_COLUMNA)
            Me.columnTEXTO_ACCION = New Global.System.Data.DataColumn("TEXTO_ACCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTEXTO_ACCION)
            Me.columnACTUALIZAR_INFORME = New Global.System.Data.DataColumn("ACTUALIZAR_INFORME", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnACTUALIZAR_INFORME)
            Me.columnMOSTRAR_MENSAJE_ACCION = New Global.System.Data.DataColumn("MOSTRAR_MENSAJE_ACCION", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMOSTRAR_MENSAJE_ACCION)
            Me.columnMENSAJE_ACCION = New Global.System.Data.DataColumn("MENSAJE_ACCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMENSAJE_ACCION)
            Me.columnOCULTAR_ICONO_FILTROS = New Global.System.Data.DataColumn("OCULTAR_ICONO_FILTROS", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOCULTAR_ICONO_FILTROS)
            Me.columnID_PANEL_PADRE = New Global.System.Data.DataColumn("ID_PANEL_PADRE", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_PANEL_PADRE)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID_PANEL}, true))
            Me.columnID_PANEL.AllowDBNull = false
            Me.columnID_PANEL.Unique = true
            Me.columnNOMBRE.AllowDBNull = false
            Me.columnNOMBRE.DefaultValue = CType("",String)
            Me.columnNOMBRE.MaxLength = 100
            Me.columnPOSICION.AllowDBNull = false
            Me.columnPOSICION.DefaultValue = CType(-1,Integer)
            Me.columnTIPO_PRESENTACION.AllowDBNull = false
            Me.columnTIPO_PRESENTACION.DefaultValue = CType("",String)
            Me.columnTIPO_PRESENTACION.MaxLength = 25
            Me.columnDESCRIPCION.AllowDBNull = false
            Me.columnDESCRIPCION.DefaultValue = CType("",String)
            Me.columnDESCRIPCION.MaxLength = 1000
            Me.columnANCHO_APLICACION.AllowDBNull = false
            Me.columnANCHO_APLICACION.DefaultValue = CType(100,Integer)
            Me.columnALTO_APLICACION.AllowDBNull = false
            Me.columnALTO_APLICACION.DefaultValue = CType(100,Integer)
            Me.columnTIPO_DIVISION.AllowDBNull = false
            Me.columnTIPO_DIVISION.DefaultValue = CType("",String)
            Me.columnTIPO_DIVISION.MaxLength = 25
            Me.columnES_BASE.AllowDBNull = false
            Me.columnES_BASE.DefaultValue = CType(false,Boolean)
            Me.columnAUTOACTUALIZAR.AllowDBNull = false
            Me.columnAUTOACTUALIZAR.DefaultValue = CType(true,Boolean)
            Me.columnMIN_SELECCION.AllowDBNull = false
            Me.columnMIN_SELECCION.DefaultValue = CType(0,Integer)
            Me.columnMAX_SELECCION.AllowDBNull = false
            Me.columnMAX_SELECCION.DefaultValue = CType(99,Integer)
            Me.columnOCULTAR.AllowDBNull = false
            Me.columnOCULTAR.DefaultValue = CType(false,Boolean)
            Me.columnHABILITAR_ACCIONES.AllowDBNull = false
            Me.columnHABILITAR_ACCIONES.DefaultValue = CType(false,Boolean)
            Me.columnPERMITIR_DELETE.AllowDBNull = false
            Me.columnPERMITIR_DELETE.DefaultValue = CType(false,Boolean)
            Me.columnACTUALIZAR_PANEL.AllowDBNull = false
            Me.columnACTUALIZAR_PANEL.DefaultValue = CType(true,Boolean)
            Me.columnPERMITIR_INSERT.AllowDBNull = false
            Me.columnPERMITIR_INSERT.DefaultValue = CType(false,Boolean)
            Me.columnTIPO_TRATAMIENTO_CAMBIOS.AllowDBNull = false
            Me.columnTIPO_TRATAMIENTO_CAMBIOS.DefaultValue = CType("",String)
            Me.columnTIPO_TRATAMIENTO_CAMBIOS.MaxLength = 25
            Me.columnAUTONOMBRE.AllowDBNull = false
            Me.columnAUTONOMBRE.DefaultValue = CType(true,Boolean)
            Me.columnES_PANEL_AD_HOC_PRINICPAL.AllowDBNull = false
            Me.columnES_PANEL_AD_HOC_PRINICPAL.DefaultValue = CType(false,Boolean)
            Me.columnSTAR_SIZE.AllowDBNull = false
            Me.columnSTAR_SIZE.DefaultValue = CType("",String)
            Me.columnSTAR_SIZE.MaxLength = 100
            Me.columnLOCALIZACION_PESTANYAS.AllowDBNull = false
            Me.columnLOCALIZACION_PESTANYAS.DefaultValue = CType("",String)
            Me.columnLOCALIZACION_PESTANYAS.MaxLength = 25
            Me.columnPERMITIR_ORDENACION.AllowDBNull = false
            Me.columnPERMITIR_ORDENACION.DefaultValue = CType(true,Boolean)
            Me.columnTIPO_TAMANYO_COLUMNA.AllowDBNull = false
            Me.columnTIPO_TAMANYO_COLUMNA.DefaultValue = CType("",String)
            Me.columnTIPO_TAMANYO_COLUMNA.MaxLength = 25
            Me.columnTEXTO_ACCION.AllowDBNull = false
            Me.columnTEXTO_ACCION.DefaultValue = CType("Guardar cambios",String)
            Me.columnTEXTO_ACCION.MaxLength = 100
            Me.columnACTUALIZAR_INFORME.AllowDBNull = false
            Me.columnACTUALIZAR_INFORME.DefaultValue = CType(false,Boolean)
            Me.columnMOSTRAR_MENSAJE_ACCION.AllowDBNull = false
            Me.columnMOSTRAR_MENSAJE_ACCION.DefaultValue = CType(false,Boolean)
            Me.columnMENSAJE_ACCION.AllowDBNull = false
            Me.columnMENSAJE_ACCION.DefaultValue = CType("",String)
            Me.columnMENSAJE_ACCION.MaxLength = 500
            Me.columnOCULTAR_ICONO_FILTROS.AllowDBNull = false
            Me.columnOCULTAR_ICONO_FILTROS.DefaultValue = CType(false,Boolean)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewBI_PANELESRow() As BI_PANELESRow
            Return CType(Me.NewRow,BI_PANELESRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BI_PANELESRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BI_PANELESRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent BI_PANELESRowChanged(Me, New BI_PANELESRowChangeEvent(CType(e.Row,BI_PANELESRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent BI_PANELESRowChanging(Me, New BI_PANELESRowChangeEvent(CType(e.Row,BI_PANELESRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent BI_PANELESRowDeleted(Me, New BI_PANELESRowChangeEvent(CType(e.Row,BI_PANELESRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent BI_PANELESRowDeleting(Me, New BI_PANELESRowChangeEvent(CType(e.Row,BI_PANELESRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemoveBI_PANELESRow(ByVal row As BI_PANELESRow)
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
            attribute2.FixedValue = "BI_PANELESDataTable"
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
    Partial Public Class BI_CONSULTASDataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_CONSULTASRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "BI_CONSULTAS"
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
        Public ReadOnly Property ID_CONSULTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_CONSULTA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ID_PANELColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_PANEL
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
        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property AUTONOMBREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAUTONOMBRE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property FILTRO_POSTCONSULTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFILTRO_POSTCONSULTA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TIENE_FILTRO_POSTCONSULTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIENE_FILTRO_POSTCONSULTA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property MOSTRAR_TODOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMOSTRAR_TODOS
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As BI_CONSULTASRow
            Get
                Return CType(Me.Rows(index),BI_CONSULTASRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_CONSULTASRowChanging As BI_CONSULTASRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_CONSULTASRowChanged As BI_CONSULTASRowChangeEventHandler
        
    End Class
    
End Class
