Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BI_FILTROS_CONSULTASDataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_FILTROS_CONSULTASRow)
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_FILTROS_CONSULTASRowChanged As BI_FILTROS_CONSULTASRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_FILTROS_CONSULTASRowDeleting As BI_FILTROS_CONSULTASRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_FILTROS_CONSULTASRowDeleted As BI_FILTROS_CONSULTASRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddBI_FILTROS_CONSULTASRow(ByVal row As BI_FILTROS_CONSULTASRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddBI_FILTROS_CONSULTASRow( _
                    ByVal ID_FILTRO_CONSULTA As Integer,  _
                    ByVal parentBI_OBJETOS_CONSULTARowByFK_BI_OBJETOS_CONSULTA_BI_FILTROS_CONSULTAS As BI_OBJETOS_CONSULTARow,  _
                    ByVal parentBI_CONSULTASRowByFK_BI_CONSULTAS_BI_FILTROS_CONSULTAS As BI_CONSULTASRow,  _
                    ByVal parentBI_OBJETOSRowByFK_BI_OBJETOS_BI_FILTROS_CONSULTAS As BI_OBJETOSRow,  _
                    ByVal ID_OBJETO_FILTRADO As Integer,  _
                    ByVal ID_OBJETO_CONSULTA_FILTRADO As Integer,  _
                    ByVal NOMBRE As String,  _
                    ByVal POSICION As Integer,  _
                    ByVal TIPO_UNION As String,  _
                    ByVal AUTONOMBRE As Boolean,  _
                    ByVal TIPO_OPERADOR As String,  _
                    ByVal OPERANDO_CHAR As String,  _
                    ByVal ARRASTRAR_FILTRO As Boolean,  _
                    ByVal FILTRO_EXPLORACION As Boolean,  _
                    ByVal FILTRO_PARAMETRO As Boolean,  _
                    ByVal NOMBRE_PARAMETRO As String,  _
                    ByVal ACTIVO As Boolean,  _
                    ByVal MOSTRAR_LOV As Boolean,  _
                    ByVal ES_CARPETA As Boolean,  _
                    ByVal ES_FILTRO_AD_HOC As Boolean,  _
                    ByVal parentBI_FILTROS_CONSULTASRowByFK_BI_FILTROS_CONSULTAS_BI_FILTROS_CONSULTAS As BI_FILTROS_CONSULTASRow) As BI_FILTROS_CONSULTASRow
            Dim rowBI_FILTROS_CONSULTASRow As BI_FILTROS_CONSULTASRow = CType(Me.NewRow,BI_FILTROS_CONSULTASRow)
            Dim columnValuesArray() As Object = New Object() {ID_FILTRO_CONSULTA, Nothing, Nothing, Nothing, ID_OBJETO_FILTRADO, ID_OBJETO_CONSULTA_FILTRADO, NOMBRE, POSICION, TIPO_UNION, AUTONOMBRE, TIPO_OPERADOR, OPERANDO_CHAR, ARRASTRAR_FILTRO, FILTRO_EXPLORACION, FILTRO_PARAMETRO, NOMBRE_PARAMETRO, ACTIVO, MOSTRAR_LOV, ES_CARPETA, ES_FILTRO_AD_HOC, Nothing}
            If (Not (parentBI_OBJETOS_CONSULTARowByFK_BI_OBJETOS_CONSULTA_BI_FILTROS_CONSULTAS) Is Nothing) Then
                columnValuesArray(1) = parentBI_OBJETOS_CONSULTARowByFK_BI_OBJETOS_CONSULTA_BI_FILTROS_CONSULTAS(0)
            End If
            If (Not (parentBI_CONSULTASRowByFK_BI_CONSULTAS_BI_FILTROS_CONSULTAS) Is Nothing) Then
                columnValuesArray(2) = parentBI_CONSULTASRowByFK_BI_CONSULTAS_BI_FILTROS_CONSULTAS(0)
            End If
            If (Not (parentBI_OBJETOSRowByFK_BI_OBJETOS_BI_FILTROS_CONSULTAS) Is Nothing) Then
                columnValuesArray(3) = parentBI_OBJETOSRowByFK_BI_OBJETOS_BI_FILTROS_CONSULTAS(0)
            End If
            If (Not (parentBI_FILTROS_CONSULTASRowByFK_BI_FILTROS_CONSULTAS_BI_FILTROS_CONSULTAS) Is Nothing) Then
                columnValuesArray(20) = parentBI_FILTROS_CONSULTASRowByFK_BI_FILTROS_CONSULTAS_BI_FILTROS_CONSULTAS(0)
            End If
            rowBI_FILTROS_CONSULTASRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBI_FILTROS_CONSULTASRow)
            Return rowBI_FILTROS_CONSULTASRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByID_FILTRO_CONSULTA(ByVal ID_FILTRO_CONSULTA As Integer) As BI_FILTROS_CONSULTASRow
            Return CType(Me.Rows.Find(New Object() {ID_FILTRO_CONSULTA}),BI_FILTROS_CONSULTASRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BI_FILTROS_CONSULTASDataTable = CType(MyBase.Clone,BI_FILTROS_CONSULTASDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BI_FILTROS_CONSULTASDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID_FILTRO_CONSULTA = Me.Columns("ID_FILTRO_CONSULTA")
            Me.columnID_OBJETO_CONSULTA = Me.Columns("ID_OBJETO_CONSULTA")
            Me.columnID_CONSULTA = Me.Columns("ID_CONSULTA")
            Me.columnID_OBJETO = Me.Columns("ID_OBJETO")
            Me.columnID_OBJETO_FILTRADO = Me.Columns("ID_OBJETO_FILTRADO")
            Me.columnID_OBJETO_CONSULTA_FILTRADO = Me.Columns("ID_OBJETO_CONSULTA_FILTRADO")
            Me.columnNOMBRE = Me.Columns("NOMBRE")
            Me.columnPOSICION = Me.Columns("POSICION")
            Me.columnTIPO_UNION = Me.Columns("TIPO_UNION")
            Me.columnAUTONOMBRE = Me.Columns("AUTONOMBRE")
            Me.columnTIPO_OPERADOR = Me.Columns("TIPO_OPERADOR")
            Me.columnOPERANDO_CHAR = Me.Columns("OPERANDO_CHAR")
            Me.columnARRASTRAR_FILTRO = Me.Columns("ARRASTRAR_FILTRO")
            Me.columnFILTRO_EXPLORACION = Me.Columns("FILTRO_EXPLORACION")
            Me.columnFILTRO_PARAMETRO = Me.Columns("FILTRO_PARAMETRO")
            Me.columnNOMBRE_PARAMETRO = Me.Columns("NOMBRE_PARAMETRO")
            Me.columnACTIVO = Me.Columns("ACTIVO")
            Me.columnMOSTRAR_LOV = Me.Columns("MOSTRAR_LOV")
            Me.columnES_CARPETA = Me.Columns("ES_CARPETA")
            Me.columnES_FILTRO_AD_HOC = Me.Columns("ES_FILTRO_AD_HOC")
            Me.columnID_FILTRO_CONSULTA_PADRE = Me.Columns("ID_FILTRO_CONSULTA_PADRE")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID_FILTRO_CONSULTA = New Global.System.Data.DataColumn("ID_FILTRO_CONSULTA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnID_FILTRO_CONSULTA)
            Me.columnID_OBJETO_CONSULTA = New Global.System.Data.DataColumn("ID_OBJETO_CONSULTA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnID_OBJETO_CONSULTA)
            Me.columnID_CONSULTA = New Global.System.Data.DataColumn("ID_CONSULTA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnID_CONSULTA)
            Me.columnID_OBJETO = New Global.System.Data.DataColumn("ID_OBJETO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnID_OBJETO)
            Me.columnID_OBJETO_FILTRADO = New Global.System.Data.DataColumn("ID_OBJETO_FILTRADO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnID_OBJETO_FILTRADO)
            Me.columnID_OBJETO_CONSULTA_FILTRADO = New Global.System.Data.DataColumn("ID_OBJETO_CONSULTA_FILTRADO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnID_OBJETO_CONSULTA_FILTRADO)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnNOMBRE)
            Me.columnPOSICION = New Global.System.Data.DataColumn("POSICION", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnPOSICION)
            Me.columnTIPO_UNION = New Global.System.Data.DataColumn("TIPO_UNION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnTIPO_UNION)
            Me.columnAUTONOMBRE = New Global.System.Data.DataColumn("AUTONOMBRE", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnAUTONOMBRE)
            Me.columnTIPO_OPERADOR = New Global.System.Data.DataColumn("TIPO_OPERADOR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnTIPO_OPERADOR)
            Me.columnOPERANDO_CHAR = New Global.System.Data.DataColumn("OPERANDO_CHAR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnOPERANDO_CHAR)
            Me.columnARRASTRAR_FILTRO = New Global.System.Data.DataColumn("ARRASTRAR_FILTRO", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnARRASTRAR_FILTRO)
            Me.columnFILTRO_EXPLORACION = New Global.System.Data.DataColumn("FILTRO_EXPLORACION", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnFILTRO_EXPLORACION)
            Me.columnFILTRO_PARAMETRO = New Global.System.Data.DataColumn("FILTRO_PARAMETRO", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnFILTRO_PARAMETRO)
            Me.columnNOMBRE_PARAMETRO = New Global.System.Data.DataColumn("NOMBRE_PARAMETRO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnNOMBRE_PARAMETRO)
            Me.columnACTIVO = New Global.System.Data.DataColumn("ACTIVO", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnACTIVO)
            Me.columnMOSTRAR_LOV = New Global.System.Data.DataColumn("MOSTRAR_LOV", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnMOSTRAR_LOV)
            Me.columnES_CARPETA = New Global.System.Data.DataColumn("ES_CARPETA", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnES_CARPETA)
            Me.columnES_FILTRO_AD_HOC = New Global.System.Data.DataColumn("ES_FILTRO_AD_HOC", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnES_FILTRO_AD_HOC)
            Me.columnID_FILTRO_CONSULTA_PADRE = New Global.System.Data.DataColumn("ID_FILTRO_CONSULTA_PADRE", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnID_FILTRO_CONSULTA_PADRE)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID_FILTRO_CONSULTA}, true))
            Me.columnID_FILTRO_CONSULTA.AllowDBNull = false
            Me.columnID_FILTRO_CONSULTA.Unique = true
            Me.columnNOMBRE.AllowDBNull = false
            Me.columnNOMBRE.DefaultValue = CType("",String)
            Me.columnNOMBRE.MaxLength = 100
            Me.columnPOSICION.AllowDBNull = false
            Me.columnPOSICION.DefaultValue = CType(-1,Integer)
            Me.columnTIPO_UNION.AllowDBNull = false
            Me.columnTIPO_UNION.DefaultValue = CType("",String)
            Me.columnTIPO_UNION.MaxLength = 25
            Me.columnAUTONOMBRE.AllowDBNull = false
            Me.columnAUTONOMBRE.DefaultValue = CType(True,Boolean)
            Me.columnTIPO_OPERADOR.AllowDBNull = false
            Me.columnTIPO_OPERADOR.DefaultValue = CType("",String)
            Me.columnTIPO_OPERADOR.MaxLength = 25
            Me.columnOPERANDO_CHAR.AllowDBNull = false
            Me.columnOPERANDO_CHAR.DefaultValue = CType("",String)
            Me.columnOPERANDO_CHAR.MaxLength = 1000
            Me.columnARRASTRAR_FILTRO.AllowDBNull = false
            Me.columnARRASTRAR_FILTRO.DefaultValue = CType(True,Boolean)
            Me.columnFILTRO_EXPLORACION.AllowDBNull = false
            Me.columnFILTRO_EXPLORACION.DefaultValue = CType(false,Boolean)
            Me.columnFILTRO_PARAMETRO.AllowDBNull = false
            Me.columnFILTRO_PARAMETRO.DefaultValue = CType(false,Boolean)
            Me.columnNOMBRE_PARAMETRO.AllowDBNull = false
            Me.columnNOMBRE_PARAMETRO.DefaultValue = CType("",String)
            Me.columnNOMBRE_PARAMETRO.MaxLength = 100
            Me.columnACTIVO.AllowDBNull = false
            Me.columnACTIVO.DefaultValue = CType(True,Boolean)
            Me.columnMOSTRAR_LOV.AllowDBNull = false
            Me.columnMOSTRAR_LOV.DefaultValue = CType(True,Boolean)
            Me.columnES_CARPETA.AllowDBNull = false
            Me.columnES_CARPETA.DefaultValue = CType(false,Boolean)
            Me.columnES_FILTRO_AD_HOC.AllowDBNull = false
            Me.columnES_FILTRO_AD_HOC.DefaultValue = CType(false,Boolean)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewBI_FILTROS_CONSULTASRow() As BI_FILTROS_CONSULTASRow
            Return CType(Me.NewRow,BI_FILTROS_CONSULTASRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BI_FILTROS_CONSULTASRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BI_FILTROS_CONSULTASRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.BI_FILTROS_CONSULTASRowChangedEvent) Is Nothing) Then
                RaiseEvent BI_FILTROS_CONSULTASRowChanged(Me, New BI_FILTROS_CONSULTASRowChangeEvent(CType(e.Row,BI_FILTROS_CONSULTASRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.BI_FILTROS_CONSULTASRowChangingEvent) Is Nothing) Then
                RaiseEvent BI_FILTROS_CONSULTASRowChanging(Me, New BI_FILTROS_CONSULTASRowChangeEvent(CType(e.Row,BI_FILTROS_CONSULTASRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.BI_FILTROS_CONSULTASRowDeletedEvent) Is Nothing) Then
                RaiseEvent BI_FILTROS_CONSULTASRowDeleted(Me, New BI_FILTROS_CONSULTASRowChangeEvent(CType(e.Row,BI_FILTROS_CONSULTASRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.BI_FILTROS_CONSULTASRowDeletingEvent) Is Nothing) Then
                RaiseEvent BI_FILTROS_CONSULTASRowDeleting(Me, New BI_FILTROS_CONSULTASRowChangeEvent(CType(e.Row,BI_FILTROS_CONSULTASRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemoveBI_FILTROS_CONSULTASRow(ByVal row As BI_FILTROS_CONSULTASRow)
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
            attribute2.FixedValue = "BI_FILTROS_CONSULTASDataTable"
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
    Partial Public Class BI_ORDENACIONES_CONSULTADataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_ORDENACIONES_CONSULTARow)
        
        Private columnID_ORDENACION_CONSULTA As Global.System.Data.DataColumn
        
        Private columnID_CONSULTA As Global.System.Data.DataColumn
        
        Private columnID_OBJETO_CONSULTA As Global.System.Data.DataColumn
        
        Private columnNOMBRE As Global.System.Data.DataColumn
        
        Private columnPOSICION As Global.System.Data.DataColumn
        
        Private columnTIPO_ORDENACION As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "BI_ORDENACIONES_CONSULTA"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
    End Class
    
End Class
