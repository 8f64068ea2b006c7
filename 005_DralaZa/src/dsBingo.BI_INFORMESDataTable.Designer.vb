Option Strict Off
Option Explicit On

Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BI_INFORMESDataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_INFORMESRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TIPO_DIVISIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_DIVISION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ACTUALIZAR_AUTOMATICAMENTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnACTUALIZAR_AUTOMATICAMENTE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property CONGELADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCONGELADO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ID_INFORME_PADREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_INFORME_PADRE
            End Get
        End Property
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As BI_INFORMESRow
            Get
                Return CType(Me.Rows(index),BI_INFORMESRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_INFORMESRowChanging As BI_INFORMESRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_INFORMESRowChanged As BI_INFORMESRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_INFORMESRowDeleting As BI_INFORMESRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_INFORMESRowDeleted As BI_INFORMESRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddBI_INFORMESRow(ByVal row As BI_INFORMESRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddBI_INFORMESRow( _
                    ByVal ID_INFORME As Integer,  _
                    ByVal parentBI_APLICACIONESRowByFK_BI_APLICACIONES_BI_INFORMES As BI_APLICACIONESRow,  _
                    ByVal ID_CATALOGO As Integer,  _
                    ByVal ID_PANEL_AD_HOC As Integer,  _
                    ByVal NOMBRE As String,  _
                    ByVal POSICION As Integer,  _
                    ByVal ES_CARPETA As Boolean,  _
                    ByVal FECHA_CREACION As Date,  _
                    ByVal FECHA_MODIFICACION As Date,  _
                    ByVal DESCRIPCION As String,  _
                    ByVal MOSTRAR_TITULO As Boolean,  _
                    ByVal MOSTRAR_BORDE As Boolean,  _
                    ByVal LOCALIZACION_PESTANYAS As String,  _
                    ByVal TIPO_DIVISION As String,  _
                    ByVal ACTUALIZAR_AUTOMATICAMENTE As Boolean,  _
                    ByVal CONGELADO As Boolean,  _
                    ByVal parentBI_INFORMESRowByFK_BI_INFORMES_BI_INFORMES As BI_INFORMESRow) As BI_INFORMESRow
            Dim rowBI_INFORMESRow As BI_INFORMESRow = CType(Me.NewRow,BI_INFORMESRow)
            Dim columnValuesArray() As Object = New Object() {ID_INFORME, Nothing, ID_CATALOGO, ID_PANEL_AD_HOC, NOMBRE, POSICION, ES_CARPETA, FECHA_CREACION, FECHA_MODIFICACION, DESCRIPCION, MOSTRAR_TITULO, MOSTRAR_BORDE, LOCALIZACION_PESTANYAS, TIPO_DIVISION, ACTUALIZAR_AUTOMATICAMENTE, CONGELADO, Nothing}
            If (Not (parentBI_APLICACIONESRowByFK_BI_APLICACIONES_BI_INFORMES) Is Nothing) Then
                columnValuesArray(1) = parentBI_APLICACIONESRowByFK_BI_APLICACIONES_BI_INFORMES(0)
            End If
            If (Not (parentBI_INFORMESRowByFK_BI_INFORMES_BI_INFORMES) Is Nothing) Then
                columnValuesArray(16) = parentBI_INFORMESRowByFK_BI_INFORMES_BI_INFORMES(0)
            End If
            rowBI_INFORMESRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBI_INFORMESRow)
            Return rowBI_INFORMESRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByID_INFORME(ByVal ID_INFORME As Integer) As BI_INFORMESRow
            Return CType(Me.Rows.Find(New Object() {ID_INFORME}),BI_INFORMESRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BI_INFORMESDataTable = CType(MyBase.Clone,BI_INFORMESDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BI_INFORMESDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID_INFORME = MyBase.Columns("ID_INFORME")
            Me.columnID_APLICACION = MyBase.Columns("ID_APLICACION")
            Me.columnID_CATALOGO = MyBase.Columns("ID_CATALOGO")
            Me.columnID_PANEL_AD_HOC = MyBase.Columns("ID_PANEL_AD_HOC")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnPOSICION = MyBase.Columns("POSICION")
            Me.columnES_CARPETA = MyBase.Columns("ES_CARPETA")
            Me.columnFECHA_CREACION = MyBase.Columns("FECHA_CREACION")
            Me.columnFECHA_MODIFICACION = MyBase.Columns("FECHA_MODIFICACION")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnMOSTRAR_TITULO = MyBase.Columns("MOSTRAR_TITULO")
            Me.columnMOSTRAR_BORDE = MyBase.Columns("MOSTRAR_BORDE")
            Me.columnLOCALIZACION_PESTANYAS = MyBase.Columns("LOCALIZACION_PESTANYAS")
            Me.columnTIPO_DIVISION = MyBase.Columns("TIPO_DIVISION")
            Me.columnACTUALIZAR_AUTOMATICAMENTE = MyBase.Columns("ACTUALIZAR_AUTOMATICAMENTE")
            Me.columnCONGELADO = MyBase.Columns("CONGELADO")
            Me.columnID_INFORME_PADRE = MyBase.Columns("ID_INFORME_PADRE")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID_INFORME = New Global.System.Data.DataColumn("ID_INFORME", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_INFORME)
            Me.columnID_APLICACION = New Global.System.Data.DataColumn("ID_APLICACION", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_APLICACION)
            Me.columnID_CATALOGO = New Global.System.Data.DataColumn("ID_CATALOGO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_CATALOGO)
            Me.columnID_PANEL_AD_HOC = New Global.System.Data.DataColumn("ID_PANEL_AD_HOC", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_PANEL_AD_HOC)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnPOSICION = New Global.System.Data.DataColumn("POSICION", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOSICION)
            Me.columnES_CARPETA = New Global.System.Data.DataColumn("ES_CARPETA", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnES_CARPETA)
            Me.columnFECHA_CREACION = New Global.System.Data.DataColumn("FECHA_CREACION", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_CREACION)
            Me.columnFECHA_MODIFICACION = New Global.System.Data.DataColumn("FECHA_MODIFICACION", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_MODIFICACION)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnMOSTRAR_TITULO = New Global.System.Data.DataColumn("MOSTRAR_TITULO", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMOSTRAR_TITULO)
            Me.columnMOSTRAR_BORDE = New Global.System.Data.DataColumn("MOSTRAR_BORDE", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMOSTRAR_BORDE)
            Me.columnLOCALIZACION_PESTANYAS = New Global.System.Data.DataColumn("LOCALIZACION_PESTANYAS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLOCALIZACION_PESTANYAS)
            Me.columnTIPO_DIVISION = New Global.System.Data.DataColumn("TIPO_DIVISION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_DIVISION)
            Me.columnACTUALIZAR_AUTOMATICAMENTE = New Global.System.Data.DataColumn("ACTUALIZAR_AUTOMATICAMENTE", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnACTUALIZAR_AUTOMATICAMENTE)
            Me.columnCONGELADO = New Global.System.Data.DataColumn("CONGELADO", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCONGELADO)
            Me.columnID_INFORME_PADRE = New Global.System.Data.DataColumn("ID_INFORME_PADRE", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_INFORME_PADRE)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID_INFORME}, true))
            Me.columnID_INFORME.AllowDBNull = false
            Me.columnID_INFORME.Unique = true
            Me.columnNOMBRE.AllowDBNull = false
            Me.columnNOMBRE.DefaultValue = CType("",String)
            Me.columnNOMBRE.MaxLength = 100
            Me.columnPOSICION.AllowDBNull = false
            Me.columnPOSICION.DefaultValue = CType(-1,Integer)
            Me.columnES_CARPETA.AllowDBNull = false
            Me.columnES_CARPETA.DefaultValue = CType(false,Boolean)
            Me.columnDESCRIPCION.AllowDBNull = false
            Me.columnDESCRIPCION.DefaultValue = CType("",String)
            Me.columnDESCRIPCION.MaxLength = 1000
            Me.columnMOSTRAR_TITULO.AllowDBNull = false
            Me.columnMOSTRAR_TITULO.DefaultValue = CType(true,Boolean)
            Me.columnMOSTRAR_BORDE.AllowDBNull = false
            Me.columnMOSTRAR_BORDE.DefaultValue = CType(false,Boolean)
            Me.columnLOCALIZACION_PESTANYAS.AllowDBNull = false
            Me.columnLOCALIZACION_PESTANYAS.DefaultValue = CType("",String)
            Me.columnLOCALIZACION_PESTANYAS.MaxLength = 25
            Me.columnTIPO_DIVISION.AllowDBNull = false
            Me.columnTIPO_DIVISION.DefaultValue = CType("",String)
            Me.columnTIPO_DIVISION.MaxLength = 100
            Me.columnACTUALIZAR_AUTOMATICAMENTE.AllowDBNull = false
            Me.columnACTUALIZAR_AUTOMATICAMENTE.DefaultValue = CType(true,Boolean)
            Me.columnCONGELADO.AllowDBNull = false
            Me.columnCONGELADO.DefaultValue = CType(false,Boolean)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewBI_INFORMESRow() As BI_INFORMESRow
            Return CType(Me.NewRow,BI_INFORMESRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BI_INFORMESRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BI_INFORMESRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.BI_INFORMESRowChangedEvent) Is Nothing) Then
                RaiseEvent BI_INFORMESRowChanged(Me, New BI_INFORMESRowChangeEvent(CType(e.Row,BI_INFORMESRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.BI_INFORMESRowChangingEvent) Is Nothing) Then
                RaiseEvent BI_INFORMESRowChanging(Me, New BI_INFORMESRowChangeEvent(CType(e.Row,BI_INFORMESRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.BI_INFORMESRowDeletedEvent) Is Nothing) Then
                RaiseEvent BI_INFORMESRowDeleted(Me, New BI_INFORMESRowChangeEvent(CType(e.Row,BI_INFORMESRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.BI_INFORMESRowDeletingEvent) Is Nothing) Then
                RaiseEvent BI_INFORMESRowDeleting(Me, New BI_INFORMESRowChangeEvent(CType(e.Row,BI_INFORMESRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemoveBI_INFORMESRow(ByVal row As BI_INFORMESRow)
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
            attribute2.FixedValue = "BI_INFORMESDataTable"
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
    Partial Public Class BI_PANELESDataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_PANELESRow)
        
        Private columnID_PANEL As Global.System.Data.DataColumn
        
        Private columnID_INFORME As Global.System.Data.DataColumn
        
        Private columnID_CATALOGO As Global.System.Data.DataColumn
        
        Private columnID_PANEL_ACTUALIZAR As Global.System.Data.DataColumn
        
        Private columnNOMBRE As Global.System.Data.DataColumn
        
        Private columnPOSICION As Global.System.Data.DataColumn
        
        Private columnTIPO_PRESENTACION As Global.System.Data.DataColumn
        
        Private columnFECHA_CREACION As Global.System.Data.DataColumn
        
        Private columnFECHA_MODIFICACION As Global.System.Data.DataColumn
        
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        
        Private columnANCHO_APLICACION As Global.System.Data.DataColumn
        
        Private columnALTO_APLICACION As Global.System.Data.DataColumn
        
        Private columnTIPO_DIVISION As Global.System.Data.DataColumn
        
        Private columnES_BASE As Global.System.Data.DataColumn
        
        Private columnAUTOACTUALIZAR As Global.System.Data.DataColumn
        
        Private columnMIN_SELECCION As Global.System.Data.DataColumn
        
        Private columnMAX_SELECCION As Global.System.Data.DataColumn
        
        Private columnOCULTAR As Global.System.Data.DataColumn
        
        Private columnHABILITAR_ACCIONES As Global.System.Data.DataColumn
        
        Private columnPERMITIR_DELETE As Global.System.Data.DataColumn
        
        Private columnACTUALIZAR_PANEL As Global.System.Data.DataColumn
        
        Private columnPERMITIR_INSERT As Global.System.Data.DataColumn
        
        Private columnTIPO_TRATAMIENTO_CAMBIOS As Global.System.Data.DataColumn
        
        Private columnAUTONOMBRE As Global.System.Data.DataColumn
        
        Private columnES_PANEL_AD_HOC_PRINICPAL As Global.System.Data.DataColumn
        
        Private columnSTAR_SIZE As Global.System.Data.DataColumn
        
        Private columnLOCALIZACION_PESTANYAS As Global.System.Data.DataColumn
        
        Private columnPERMITIR_ORDENACION As Global.System.Data.DataColumn
        
        Private columnPANEL_BLOQUEADO As Global.System.Data.DataColumn
        
        Private columnTIPO_TAMANYO_COLUMNA As Global.System.Data.DataColumn
        
        Private columnTEXTO_ACCION As Global.System.Data.DataColumn
        
        Private columnACTUALIZAR_INFORME As Global.System.Data.DataColumn
        
        Private columnMOSTRAR_MENSAJE_ACCION As Global.System.Data.DataColumn
        
        Private columnMENSAJE_ACCION As Global.System.Data.DataColumn
        
        Private columnOCULTAR_ICONO_FILTROS As Global.System.Data.DataColumn
        
        Private columnID_PANEL_PADRE As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName =  "BI_PANELES"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
    End Class
    
End Class
