Option Strict Off
Option Explicit On

Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BI_COMPLEMENTOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_COMPLEMENTOSRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.BI_COMPLEMENTOSRowChangedEvent) Is Nothing) Then
                RaiseEvent BI_COMPLEMENTOSRowChanged(Me, New BI_COMPLEMENTOSRowChangeEvent(CType(e.Row,BI_COMPLEMENTOSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.BI_COMPLEMENTOSRowChangingEvent) Is Nothing) Then
                RaiseEvent BI_COMPLEMENTOSRowChanging(Me, New BI_COMPLEMENTOSRowChangeEvent(CType(e.Row,BI_COMPLEMENTOSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.BI_COMPLEMENTOSRowDeletedEvent) Is Nothing) Then
                RaiseEvent BI_COMPLEMENTOSRowDeleted(Me, New BI_COMPLEMENTOSRowChangeEvent(CType(e.Row,BI_COMPLEMENTOSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.BI_COMPLEMENTOSRowDeletingEvent) Is Nothing) Then
                RaiseEvent BI_COMPLEMENTOSRowDeleting(Me, New BI_COMPLEMENTOSRowChangeEvent(CType(e.Row,BI_COMPLEMENTOSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemoveBI_COMPLEMENTOSRow(ByVal row As BI_COMPLEMENTOSRow)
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
            attribute2.FixedValue = "BI_COMPLEMENTOSDataTable"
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
    Partial Public Class BI_CATALOGOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_CATALOGOSRow)
        
        Private columnID_CATALOGO As Global.System.Data.DataColumn
        
        Private columnID_APLICACION As Global.System.Data.DataColumn
        
        Private columnID_REPOSITORIO As Global.System.Data.DataColumn
        
        Private columnID_CATALOGO_ORIGEN As Global.System.Data.DataColumn
        
        Private columnID_SERVIDOR As Global.System.Data.DataColumn
        
        Private columnID_PROPIETARIO As Global.System.Data.DataColumn
        
        Private columnNOMBRE As Global.System.Data.DataColumn
        
        Private columnPOSICION As Global.System.Data.DataColumn
        
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        
        Private columnFECHA_CREACION As Global.System.Data.DataColumn
        
        Private columnFECHA_ACTUALIZACION As Global.System.Data.DataColumn
        
        Private columnSEGURO As Global.System.Data.DataColumn
        
        Private columnES_CUBO As Global.System.Data.DataColumn
        
        Private columnTIMEOUT As Global.System.Data.DataColumn
        
        Private columnMAX_NUM_REGISTROS As Global.System.Data.DataColumn
        
        Private columnCUBO As Global.System.Data.DataColumn
        
        Private columnUBICACION_CUBO As Global.System.Data.DataColumn
        
        Private columnMOSTRAR_EDITOR_BIQL As Global.System.Data.DataColumn
        
        Private columnFILTRO_TABLAS As Global.System.Data.DataColumn
        
        Private columnFILTRO_DATABASES As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "BI_CATALOGOS"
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
        Public ReadOnly Property ID_CATALOGOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_CATALOGO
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
        Public ReadOnly Property ID_REPOSITORIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_REPOSITORIO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ID_CATALOGO_ORIGENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_CATALOGO_ORIGEN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ID_SERVIDORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_SERVIDOR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ID_PROPIETARIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_PROPIETARIO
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
        Public ReadOnly Property FECHA_CREACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA_CREACION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property FECHA_ACTUALIZACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA_ACTUALIZACION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property SEGUROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEGURO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ES_CUBOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnES_CUBO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TIMEOUTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIMEOUT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property MAX_NUM_REGISTROSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMAX_NUM_REGISTROS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property CUBOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCUBO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property UBICACION_CUBOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUBICACION_CUBO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property MOSTRAR_EDITOR_BIQLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMOSTRAR_EDITOR_BIQL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property FILTRO_TABLASColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFILTRO_TABLAS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property FILTRO_DATABASESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFILTRO_DATABASES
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As BI_CATALOGOSRow
            Get
                Return CType(Me.Rows(index),BI_CATALOGOSRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_CATALOGOSRowChanging As BI_CATALOGOSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_CATALOGOSRowChanged As BI_CATALOGOSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_CATALOGOSRowDeleting As BI_CATALOGOSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_CATALOGOSRowDeleted As BI_CATALOGOSRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddBI_CATALOGOSRow(ByVal row As BI_CATALOGOSRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddBI_CATALOGOSRow(ByVal ID_CATALOGO As Integer, ByVal parentBI_APLICACIONESRowByFK_BI_APLICACIONES_BI_CATALOGOS As BI_APLICACIONESRow, ByVal parentBI_REPOSITORIOSRowByFK_BI_REPOSITORIOS_BI_CATALOGOS As BI_REPOSITORIOSRow, ByVal ID_CATALOGO_ORIGEN As Integer, ByVal ID_SERVIDOR As Integer, ByVal ID_PROPIETARIO As Integer, ByVal NOMBRE As String, ByVal POSICION As Integer, ByVal DESCRIPCION As String, ByVal FECHA_CREACION As Date, ByVal FECHA_ACTUALIZACION As Date, ByVal SEGURO As Boolean, ByVal ES_CUBO As Boolean, ByVal TIMEOUT As Integer, ByVal MAX_NUM_REGISTROS As Integer, ByVal CUBO As String, ByVal UBICACION_CUBO As String, ByVal MOSTRAR_EDITOR_BIQL As Boolean, ByVal FILTRO_TABLAS As String, ByVal FILTRO_DATABASES As String) As BI_CATALOGOSRow
            Dim rowBI_CATALOGOSRow As BI_CATALOGOSRow = CType(Me.NewRow,BI_CATALOGOSRow)
            Dim columnValuesArray() As Object = New Object() {ID_CATALOGO, Nothing, Nothing, ID_CATALOGO_ORIGEN, ID_SERVIDOR, ID_PROPIETARIO, NOMBRE, POSICION, DESCRIPCION, FECHA_CREACION, FECHA_ACTUALIZACION, SEGURO, ES_CUBO, TIMEOUT, MAX_NUM_REGISTROS, CUBO, UBICACION_CUBO, MOSTRAR_EDITOR_BIQL, FILTRO_TABLAS, FILTRO_DATABASES}
            If (Not (parentBI_APLICACIONESRowByFK_BI_APLICACIONES_BI_CATALOGOS) Is Nothing) Then
                columnValuesArray(1) = parentBI_APLICACIONESRowByFK_BI_APLICACIONES_BI_CATALOGOS(0)
            End If
            If (Not (parentBI_REPOSITORIOSRowByFK_BI_REPOSITORIOS_BI_CATALOGOS) Is Nothing) Then
                columnValuesArray(2) = parentBI_REPOSITORIOSRowByFK_BI_REPOSITORIOS_BI_CATALOGOS(0)
            End If
            rowBI_CATALOGOSRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBI_CATALOGOSRow)
            Return rowBI_CATALOGOSRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByID_CATALOGO(ByVal ID_CATALOGO As Integer) As BI_CATALOGOSRow
            Return CType(Me.Rows.Find(New Object() {ID_CATALOGO}),BI_CATALOGOSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BI_CATALOGOSDataTable = CType(MyBase.Clone,BI_CATALOGOSDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BI_CATALOGOSDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID_CATALOGO = MyBase.Columns("ID_CATALOGO")
            Me.columnID_APLICACION = MyBase.Columns("ID_APLICACION")
            Me.columnID_REPOSITORIO = MyBase.Columns("ID_REPOSITORIO")
            Me.columnID_CATALOGO_ORIGEN = MyBase.Columns("ID_CATALOGO_ORIGEN")
            Me.columnID_SERVIDOR = MyBase.Columns("ID_SERVIDOR")
            Me.columnID_PROPIETARIO = MyBase.Columns("ID_PROPIETARIO")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnPOSICION = MyBase.Columns("POSICION")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnFECHA_CREACION = MyBase.Columns("FECHA_CREACION")
            Me.columnFECHA_ACTUALIZACION = MyBase.Columns("FECHA_ACTUALIZACION")
            Me.columnSEGURO = MyBase.Columns("SEGURO")
            Me.columnES_CUBO = MyBase.Columns("ES_CUBO")
            Me.columnTIMEOUT = MyBase.Columns("TIMEOUT")
            Me.columnMAX_NUM_REGISTROS = MyBase.Columns("MAX_NUM_REGISTROS")
            Me.columnCUBO = MyBase.Columns("CUBO")
            Me.columnUBICACION_CUBO = MyBase.Columns("UBICACION_CUBO")
            Me.columnMOSTRAR_EDITOR_BIQL = MyBase.Columns("MOSTRAR_EDITOR_BIQL")
            Me.columnFILTRO_TABLAS = MyBase.Columns("FILTRO_TABLAS")
            Me.columnFILTRO_DATABASES = MyBase.Columns("FILTRO_DATABASES")
        End Sub

    End Class
    
End Class
