Option Strict Off
Option Explicit On

Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BI_APLICACIONESDataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_APLICACIONESRow)
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_APLICACIONESRowDeleting As BI_APLICACIONESRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_APLICACIONESRowDeleted As BI_APLICACIONESRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddBI_APLICACIONESRow(ByVal row As BI_APLICACIONESRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddBI_APLICACIONESRow(ByVal ID_APLICACION As Integer, ByVal parentBI_REPOSITORIOSRowByFK_BI_REPOSITORIOS_BI_APLICACIONES As BI_REPOSITORIOSRow, ByVal ID_CATALOGO As Integer, ByVal ID_TEMA_DE_COLORES As Integer, ByVal ID_PLANTILLA_GRAFICO As Integer, ByVal ID_PLANTILLA_MEDIDOR As Integer, ByVal ID_PLANTILLA_TABLA As Integer, ByVal ID_PROPIETARIO As Integer, ByVal NOMBRE As String, ByVal POSICION As Integer, ByVal FECHA_CREACION As Date, ByVal FECHA_MODIFICACION As Date, ByVal DESCRIPCION As String, ByVal SEGURO As Boolean, ByVal TIMEOUT As Integer, ByVal MAX_NUM_REGISTROS As Integer, ByVal MAX_CONCURRENTES As Integer, ByVal TIPO_CABECERAS As String, ByVal PALETA_COLORES As String, ByVal MOSTRAR_DATAINPUT As Boolean, ByVal PREGUNTAR_ORIGEN_DATOS As Boolean) As BI_APLICACIONESRow
            Dim rowBI_APLICACIONESRow As BI_APLICACIONESRow = CType(Me.NewRow,BI_APLICACIONESRow)
            Dim columnValuesArray() As Object = New Object() {ID_APLICACION, Nothing, ID_CATALOGO, ID_TEMA_DE_COLORES, ID_PLANTILLA_GRAFICO, ID_PLANTILLA_MEDIDOR, ID_PLANTILLA_TABLA, ID_PROPIETARIO, NOMBRE, POSICION, FECHA_CREACION, FECHA_MODIFICACION, DESCRIPCION, SEGURO, TIMEOUT, MAX_NUM_REGISTROS, MAX_CONCURRENTES, TIPO_CABECERAS, PALETA_COLORES, MOSTRAR_DATAINPUT, PREGUNTAR_ORIGEN_DATOS}
            If (Not (parentBI_REPOSITORIOSRowByFK_BI_REPOSITORIOS_BI_APLICACIONES) Is Nothing) Then
                columnValuesArray(1) = parentBI_REPOSITORIOSRowByFK_BI_REPOSITORIOS_BI_APLICACIONES(0)
            End If
            rowBI_APLICACIONESRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBI_APLICACIONESRow)
            Return rowBI_APLICACIONESRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByID_APLICACION(ByVal ID_APLICACION As Integer) As BI_APLICACIONESRow
            Return CType(Me.Rows.Find(New Object() {ID_APLICACION}),BI_APLICACIONESRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BI_APLICACIONESDataTable = CType(MyBase.Clone,BI_APLICACIONESDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BI_APLICACIONESDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID_APLICACION = MyBase.Columns("ID_APLICACION")
            Me.columnID_REPOSITORIO = MyBase.Columns("ID_REPOSITORIO")
            Me.columnID_CATALOGO = MyBase.Columns("ID_CATALOGO")
            Me.columnID_TEMA_DE_COLORES = MyBase.Columns("ID_TEMA_DE_COLORES")
            Me.columnID_PLANTILLA_GRAFICO = MyBase.Columns("ID_PLANTILLA_GRAFICO")
            Me.columnID_PLANTILLA_MEDIDOR = MyBase.Columns("ID_PLANTILLA_MEDIDOR")
            Me.columnID_PLANTILLA_TABLA = MyBase.Columns("ID_PLANTILLA_TABLA")
            Me.columnID_PROPIETARIO = MyBase.Columns("ID_PROPIETARIO")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnPOSICION = MyBase.Columns("POSICION")
            Me.columnFECHA_CREACION = MyBase.Columns("FECHA_CREACION")
            Me.columnFECHA_MODIFICACION = MyBase.Columns("FECHA_MODIFICACION")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnSEGURO = MyBase.Columns("SEGURO")
            Me.columnTIMEOUT = MyBase.Columns("TIMEOUT")
            Me.columnMAX_NUM_REGISTROS = MyBase.Columns("MAX_NUM_REGISTROS")
            Me.columnMAX_CONCURRENTES = MyBase.Columns("MAX_CONCURRENTES")
            Me.columnTIPO_CABECERAS = MyBase.Columns("TIPO_CABECERAS")
            Me.columnPALETA_COLORES = MyBase.Columns("PALETA_COLORES")
            Me.columnMOSTRAR_DATAINPUT = MyBase.Columns("MOSTRAR_DATAINPUT")
            Me.columnPREGUNTAR_ORIGEN_DATOS = MyBase.Columns("PREGUNTAR_ORIGEN_DATOS")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID_APLICACION = New Global.System.Data.DataColumn("ID_APLICACION", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_APLICACION)
            Me.columnID_REPOSITORIO = New Global.System.Data.DataColumn("ID_REPOSITORIO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_REPOSITORIO)
            Me.columnID_CATALOGO = New Global.System.Data.DataColumn("ID_CATALOGO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_CATALOGO)
            Me.columnID_TEMA_DE_COLORES = New Global.System.Data.DataColumn("ID_TEMA_DE_COLORES", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_TEMA_DE_COLORES)
            Me.columnID_PLANTILLA_GRAFICO = New Global.System.Data.DataColumn("ID_PLANTILLA_GRAFICO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_PLANTILLA_GRAFICO)
            Me.columnID_PLANTILLA_MEDIDOR = New Global.System.Data.DataColumn("ID_PLANTILLA_MEDIDOR", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_PLANTILLA_MEDIDOR)
            Me.columnID_PLANTILLA_TABLA = New Global.System.Data.DataColumn("ID_PLANTILLA_TABLA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_PLANTILLA_TABLA)
            Me.columnID_PROPIETARIO = New Global.System.Data.DataColumn("ID_PROPIETARIO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_PROPIETARIO)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnPOSICION = New Global.System.Data.DataColumn("POSICION", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOSICION)
            Me.columnFECHA_CREACION = New Global.System.Data.DataColumn("FECHA_CREACION", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_CREACION)
            Me.columnFECHA_MODIFICACION = New Global.System.Data.DataColumn("FECHA_MODIFICACION", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_MODIFICACION)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnSEGURO = New Global.System.Data.DataColumn("SEGURO", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEGURO)
            Me.columnTIMEOUT = New Global.System.Data.DataColumn("TIMEOUT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIMEOUT)
            Me.columnMAX_NUM_REGISTROS = New Global.System.Data.DataColumn("MAX_NUM_REGISTROS", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMAX_NUM_REGISTROS)
            Me.columnMAX_CONCURRENTES = New Global.System.Data.DataColumn("MAX_CONCURRENTES", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMAX_CONCURRENTES)
            Me.columnTIPO_CABECERAS = New Global.System.Data.DataColumn("TIPO_CABECERAS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_CABECERAS)
            Me.columnPALETA_COLORES = New Global.System.Data.DataColumn("PALETA_COLORES", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPALETA_COLORES)
            Me.columnMOSTRAR_DATAINPUT = New Global.System.Data.DataColumn("MOSTRAR_DATAINPUT", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMOSTRAR_DATAINPUT)
            Me.columnPREGUNTAR_ORIGEN_DATOS = New Global.System.Data.DataColumn("PREGUNTAR_ORIGEN_DATOS", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPREGUNTAR_ORIGEN_DATOS)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID_APLICACION}, true))
            Me.columnID_APLICACION.AllowDBNull = false
            Me.columnID_APLICACION.Unique = true
            Me.columnNOMBRE.AllowDBNull = false
            Me.columnNOMBRE.DefaultValue = CType("",String)
            Me.columnNOMBRE.MaxLength = 100
            Me.columnPOSICION.AllowDBNull = false
            Me.columnPOSICION.DefaultValue = CType(-1,Integer)
            Me.columnDESCRIPCION.AllowDBNull = false
            Me.columnDESCRIPCION.DefaultValue = CType("",String)
            Me.columnDESCRIPCION.MaxLength = 1000
            Me.columnSEGURO.AllowDBNull = false
            Me.columnSEGURO.DefaultValue = CType(false,Boolean)
            Me.columnTIMEOUT.AllowDBNull = false
            Me.columnTIMEOUT.DefaultValue = CType(10,Integer)
            Me.columnMAX_NUM_REGISTROS.AllowDBNull = false
            Me.columnMAX_NUM_REGISTROS.DefaultValue = CType(10000,Integer)
            Me.columnMAX_CONCURRENTES.AllowDBNull = false
            Me.columnMAX_CONCURRENTES.DefaultValue = CType(2,Integer)
            Me.columnTIPO_CABECERAS.AllowDBNull = false
            Me.columnTIPO_CABECERAS.DefaultValue = CType("",String)
            Me.columnTIPO_CABECERAS.MaxLength = 25
            Me.columnPALETA_COLORES.AllowDBNull = false
            Me.columnPALETA_COLORES.DefaultValue = CType("",String)
            Me.columnPALETA_COLORES.MaxLength = 25
            Me.columnMOSTRAR_DATAINPUT.AllowDBNull = false
            Me.columnMOSTRAR_DATAINPUT.DefaultValue = CType(false,Boolean)
            Me.columnPREGUNTAR_ORIGEN_DATOS.AllowDBNull = false
            Me.columnPREGUNTAR_ORIGEN_DATOS.DefaultValue = CType(false,Boolean)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewBI_APLICACIONESRow() As BI_APLICACIONESRow
            Return CType(Me.NewRow,BI_APLICACIONESRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BI_APLICACIONESRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BI_APLICACIONESRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.BI_APLICACIONESRowChangedEvent) Is Nothing) Then
                RaiseEvent BI_APLICACIONESRowChanged(Me, New BI_APLICACIONESRowChangeEvent(CType(e.Row,BI_APLICACIONESRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.BI_APLICACIONESRowChangingEvent) Is Nothing) Then
                RaiseEvent BI_APLICACIONESRowChanging(Me, New BI_APLICACIONESRowChangeEvent(CType(e.Row,BI_APLICACIONESRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.BI_APLICACIONESRowDeletedEvent) Is Nothing) Then
                RaiseEvent BI_APLICACIONESRowDeleted(Me, New BI_APLICACIONESRowChangeEvent(CType(e.Row,BI_APLICACIONESRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.BI_APLICACIONESRowDeletingEvent) Is Nothing) Then
                RaiseEvent BI_APLICACIONESRowDeleting(Me, New BI_APLICACIONESRowChangeEvent(CType(e.Row,BI_APLICACIONESRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemoveBI_APLICACIONESRow(ByVal row As BI_APLICACIONESRow)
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
            attribute2.FixedValue = "BI_APLICACIONESDataTable"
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
    Partial Public Class BI_INFORMESDataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_INFORMESRow)
        
        Private columnID_INFORME As Global.System.Data.DataColumn
        
        Private columnID_APLICACION As Global.System.Data.DataColumn
        
        Private columnID_CATALOGO As Global.System.Data.DataColumn
        
        Private columnID_PANEL_AD_HOC As Global.System.Data.DataColumn
        
        Private columnNOMBRE As Global.System.Data.DataColumn
        
        Private columnPOSICION As Global.System.Data.DataColumn
        
        Private columnES_CARPETA As Global.System.Data.DataColumn
        
        Private columnFECHA_CREACION As Global.System.Data.DataColumn
        
        Private columnFECHA_MODIFICACION As Global.System.Data.DataColumn
        
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        
        Private columnMOSTRAR_TITULO As Global.System.Data.DataColumn
        
        Private columnMOSTRAR_BORDE As Global.System.Data.DataColumn
        
        Private columnLOCALIZACION_PESTANYAS As Global.System.Data.DataColumn
        
        Private columnTIPO_DIVISION As Global.System.Data.DataColumn
        
        Private columnACTUALIZAR_AUTOMATICAMENTE As Global.System.Data.DataColumn
        
        Private columnCONGELADO As Global.System.Data.DataColumn
        
        Private columnID_INFORME_PADRE As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "BI_INFORMES"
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
        Public ReadOnly Property ID_INFORMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_INFORME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ID_APLICACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_APLICACION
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
        Public ReadOnly Property ID_PANEL_AD_HOCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_PANEL_AD_HOC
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
        Public ReadOnly Property ES_CARPETAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnES_CARPETA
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
        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property MOSTRAR_TITULOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMOSTRAR_TITULO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property MOSTRAR_BORDEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMOSTRAR_BORDE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property LOCALIZACION_PESTANYASColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLOCALIZACION_PESTANYAS
            End Get
        End Property
        
    End Class
    
End Class
