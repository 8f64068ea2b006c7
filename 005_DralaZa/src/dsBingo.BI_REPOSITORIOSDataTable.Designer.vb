Option Strict Off
Option Explicit On

Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BI_REPOSITORIOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_REPOSITORIOSRow)
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_REPOSITORIOSRowDeleted As BI_REPOSITORIOSRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddBI_REPOSITORIOSRow(ByVal row As BI_REPOSITORIOSRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddBI_REPOSITORIOSRow(ByVal ID_REPOSITORIO As Integer, ByVal ID_TEMA_DE_COLORES As Integer, ByVal NOMBRE As String, ByVal NOMBRE_APLICACIONES As String, ByVal LOGO32() As Byte, ByVal LOGO48() As Byte, ByVal SMTP_SERVIDOR As String, ByVal SMTP_AUTENTIFICACION As Boolean, ByVal SMTP_USUARIO As String, ByVal SMTP_PASSWORD As String, ByVal NUM_LICENCIA As String, ByVal NUM_VERSION As String, ByVal ACTIVAR_BETA As Boolean, ByVal PALETA_COLORES As String, ByVal LOG_ACCIONES As Boolean, ByVal TIMEOUT As Integer, ByVal MB_MENSAJE As Integer, ByVal CERTIFICADO_AUTOFIRMADO As Boolean, ByVal NO_GUARDAR_CUBOS_SERVIDOR As Boolean, ByVal MODO_SIMPLIFICADO As Boolean) As BI_REPOSITORIOSRow
            Dim rowBI_REPOSITORIOSRow As BI_REPOSITORIOSRow = CType(Me.NewRow,BI_REPOSITORIOSRow)
            Dim columnValuesArray() As Object = New Object() {ID_REPOSITORIO, ID_TEMA_DE_COLORES, NOMBRE, NOMBRE_APLICACIONES, LOGO32, LOGO48, SMTP_SERVIDOR, SMTP_AUTENTIFICACION, SMTP_USUARIO, SMTP_PASSWORD, NUM_LICENCIA, NUM_VERSION, ACTIVAR_BETA, PALETA_COLORES, LOG_ACCIONES, TIMEOUT, MB_MENSAJE, CERTIFICADO_AUTOFIRMADO, NO_GUARDAR_CUBOS_SERVIDOR, MODO_SIMPLIFICADO}
            rowBI_REPOSITORIOSRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBI_REPOSITORIOSRow)
            Return rowBI_REPOSITORIOSRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByID_REPOSITORIO(ByVal ID_REPOSITORIO As Integer) As BI_REPOSITORIOSRow
            Return CType(Me.Rows.Find(New Object() {ID_REPOSITORIO}),BI_REPOSITORIOSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BI_REPOSITORIOSDataTable = CType(MyBase.Clone,BI_REPOSITORIOSDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BI_REPOSITORIOSDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID_REPOSITORIO = MyBase.Columns("ID_REPOSITORIO")
            Me.columnID_TEMA_DE_COLORES = MyBase.Columns("ID_TEMA_DE_COLORES")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnNOMBRE_APLICACIONES = MyBase.Columns("NOMBRE_APLICACIONES")
            Me.columnLOGO32 = MyBase.Columns("LOGO32")
            Me.columnLOGO48 = MyBase.Columns("LOGO48")
            Me.columnSMTP_SERVIDOR = MyBase.Columns("SMTP_SERVIDOR")
            Me.columnSMTP_AUTENTIFICACION = MyBase.Columns("SMTP_AUTENTIFICACION")
            Me.columnSMTP_USUARIO = MyBase.Columns("SMTP_USUARIO")
            Me.columnSMTP_PASSWORD = MyBase.Columns("SMTP_PASSWORD")
            Me.columnNUM_LICENCIA = MyBase.Columns("NUM_LICENCIA")
            Me.columnNUM_VERSION = MyBase.Columns("NUM_VERSION")
            Me.columnACTIVAR_BETA = MyBase.Columns("ACTIVAR_BETA")
            Me.columnPALETA_COLORES = MyBase.Columns("PALETA_COLORES")
            Me.columnLOG_ACCIONES = MyBase.Columns("LOG_ACCIONES")
            Me.columnTIMEOUT = MyBase.Columns("TIMEOUT")
            Me.columnMB_MENSAJE = MyBase.Columns("MB_MENSAJE")
            Me.columnCERTIFICADO_AUTOFIRMADO = MyBase.Columns("CERTIFICADO_AUTOFIRMADO")
            Me.columnNO_GUARDAR_CUBOS_SERVIDOR = MyBase.Columns("NO_GUARDAR_CUBOS_SERVIDOR")
            Me.columnMODO_SIMPLIFICADO = MyBase.Columns("MODO_SIMPLIFICADO")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID_REPOSITORIO = New Global.System.Data.DataColumn("ID_REPOSITORIO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_REPOSITORIO)
            Me.columnID_TEMA_DE_COLORES = New Global.System.Data.DataColumn("ID_TEMA_DE_COLORES", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_TEMA_DE_COLORES)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnNOMBRE_APLICACIONES = New Global.System.Data.DataColumn("NOMBRE_APLICACIONES", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE_APLICACIONES)
            Me.columnLOGO32 = New Global.System.Data.DataColumn("LOGO32", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLOGO32)
            Me.columnLOGO48 = New Global.System.Data.DataColumn("LOGO48", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLOGO48)
            Me.columnSMTP_SERVIDOR = New Global.System.Data.DataColumn("SMTP_SERVIDOR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSMTP_SERVIDOR)
            Me.columnSMTP_AUTENTIFICACION = New Global.System.Data.DataColumn("SMTP_AUTENTIFICACION", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSMTP_AUTENTIFICACION)
            Me.columnSMTP_USUARIO = New Global.System.Data.DataColumn("SMTP_USUARIO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSMTP_USUARIO)
            Me.columnSMTP_PASSWORD = New Global.System.Data.DataColumn("SMTP_PASSWORD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSMTP_PASSWORD)
            Me.columnNUM_LICENCIA = New Global.System.Data.DataColumn("NUM_LICENCIA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUM_LICENCIA)
            Me.columnNUM_VERSION = New Global.System.Data.DataColumn("NUM_VERSION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUM_VERSION)
            Me.columnACTIVAR_BETA = New Global.System.Data.DataColumn("ACTIVAR_BETA", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnACTIVAR_BETA)
            Me.columnPALETA_COLORES = New Global.System.Data.DataColumn("PALETA_COLORES", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPALETA_COLORES)
            Me.columnLOG_ACCIONES = New Global.System.Data.DataColumn("LOG_ACCIONES", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLOG_ACCIONES)
            Me.columnTIMEOUT = New Global.System.Data.DataColumn("TIMEOUT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIMEOUT)
            Me.columnMB_MENSAJE = New Global.System.Data.DataColumn("MB_MENSAJE", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMB_MENSAJE)
            Me.columnCERTIFICADO_AUTOFIRMADO = New Global.System.Data.DataColumn("CERTIFICADO_AUTOFIRMADO", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCERTIFICADO_AUTOFIRMADO)
            Me.columnNO_GUARDAR_CUBOS_SERVIDOR = New Global.System.Data.DataColumn("NO_GUARDAR_CUBOS_SERVIDOR", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNO_GUARDAR_CUBOS_SERVIDOR)
            Me.columnMODO_SIMPLIFICADO = New Global.System.Data.DataColumn("MODO_SIMPLIFICADO", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMODO_SIMPLIFICADO)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID_REPOSITORIO}, true))
            Me.columnID_REPOSITORIO.AllowDBNull = false
            Me.columnID_REPOSITORIO.Unique = true
            Me.columnNOMBRE.AllowDBNull = false
            Me.columnNOMBRE.DefaultValue = CType("",String)
            Me.columnNOMBRE.MaxLength = 100
            Me.columnNOMBRE_APLICACIONES.AllowDBNull = false
            Me.columnNOMBRE_APLICACIONES.DefaultValue = CType("",String)
            Me.columnNOMBRE_APLICACIONES.MaxLength = 100
            Me.columnSMTP_SERVIDOR.AllowDBNull = false
            Me.columnSMTP_SERVIDOR.DefaultValue = CType("smtp.miservidor.com",String)
            Me.columnSMTP_SERVIDOR.MaxLength = 100
            Me.columnSMTP_AUTENTIFICACION.AllowDBNull = false
            Me.columnSMTP_AUTENTIFICACION.DefaultValue = CType(true,Boolean)
            Me.columnSMTP_USUARIO.AllowDBNull = false
            Me.columnSMTP_USUARIO.DefaultValue = CType("",String)
            Me.columnSMTP_USUARIO.MaxLength = 100
            Me.columnSMTP_PASSWORD.AllowDBNull = false
            Me.columnSMTP_PASSWORD.DefaultValue = CType("",String)
            Me.columnSMTP_PASSWORD.MaxLength = 100
            Me.columnNUM_LICENCIA.AllowDBNull = false
            Me.columnNUM_LICENCIA.DefaultValue = CType("",String)
            Me.columnNUM_LICENCIA.MaxLength = 100
            Me.columnNUM_VERSION.AllowDBNull = false
            Me.columnNUM_VERSION.DefaultValue = CType("",String)
            Me.columnNUM_VERSION.MaxLength = 100
            Me.columnPALETA_COLORES.AllowDBNull = false
            Me.columnPALETA_COLORES.DefaultValue = CType("",String)
            Me.columnPALETA_COLORES.MaxLength = 25
            Me.columnLOG_ACCIONES.AllowDBNull = false
            Me.columnLOG_ACCIONES.DefaultValue = CType(false,Boolean)
            Me.columnTIMEOUT.AllowDBNull = false
            Me.columnTIMEOUT.DefaultValue = CType(30,Integer)
            Me.columnMB_MENSAJE.AllowDBNull = false
            Me.columnMB_MENSAJE.DefaultValue = CType(20,Integer)
            Me.columnCERTIFICADO_AUTOFIRMADO.AllowDBNull = false
            Me.columnCERTIFICADO_AUTOFIRMADO.DefaultValue = CType(false,Boolean)
            Me.columnNO_GUARDAR_CUBOS_SERVIDOR.AllowDBNull = false
            Me.columnNO_GUARDAR_CUBOS_SERVIDOR.DefaultValue = CType(false,Boolean)
            Me.columnMODO_SIMPLIFICADO.AllowDBNull = false
            Me.columnMODO_SIMPLIFICADO.DefaultValue = CType(false,Boolean)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewBI_REPOSITORIOSRow() As BI_REPOSITORIOSRow
            Return CType(Me.NewRow,BI_REPOSITORIOSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BI_REPOSITORIOSRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BI_REPOSITORIOSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.BI_REPOSITORIOSRowChangedEvent) Is Nothing) Then
                RaiseEvent BI_REPOSITORIOSRowChanged(Me, New BI_REPOSITORIOSRowChangeEvent(CType(e.Row,BI_REPOSITORIOSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.BI_REPOSITORIOSRowChangingEvent) Is Nothing) Then
                RaiseEvent BI_REPOSITORIOSRowChanging(Me, New BI_REPOSITORIOSRowChangeEvent(CType(e.Row,BI_REPOSITORIOSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.BI_REPOSITORIOSRowDeletedEvent) Is Nothing) Then
                RaiseEvent BI_REPOSITORIOSRowDeleted(Me, New BI_REPOSITORIOSRowChangeEvent(CType(e.Row,BI_REPOSITORIOSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.BI_REPOSITORIOSRowDeletingEvent) Is Nothing) Then
                RaiseEvent BI_REPOSITORIOSRowDeleting(Me, New BI_REPOSITORIOSRowChangeEvent(CType(e.Row,BI_REPOSITORIOSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemoveBI_REPOSITORIOSRow(ByVal row As BI_REPOSITORIOSRow)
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
            attribute2.FixedValue = "BI_REPOSITORIOSDataTable"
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
    Partial Public Class BI_USUARIOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_USUARIOSRow)
        
        Private columnID_USUARIO As Global.System.Data.DataColumn
        
        Private columnID_REPOSITORIO As Global.System.Data.DataColumn
        
        Private columnID_APLICACION_PREDETERMINADA As Global.System.Data.DataColumn
        
        Private columnID_USUARIO_PRINCIPAL As Global.System.Data.DataColumn
        
        Private columnNOMBRE As Global.System.Data.DataColumn
        
        Private columnPOSICION As Global.System.Data.DataColumn
        
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        
        Private columnES_AUTENTIFICACION_WINDOWS As Global.System.Data.DataColumn
        
        Private columnES_GRUPO_DIRECTORIO As Global.System.Data.DataColumn
        
        Private columnPATH As Global.System.Data.DataColumn
        
        Private columnTIPO_USUARIO As Global.System.Data.DataColumn
        
        Private columnPASSWORD As Global.System.Data.DataColumn
        
        Private columnACTIVO As Global.System.Data.DataColumn
        
        Private columnDEBE_CAMBIAR_PASSWORD As Global.System.Data.DataColumn
        
        Private columnPERMITIR_PASSWORD_NULO As Global.System.Data.DataColumn
        
        Private columnES_GRUPO As Global.System.Data.DataColumn
        
        Private columnFECHA_PASSWORD As Global.System.Data.DataColumn
        
        Private columnFECHA_CREACION As Global.System.Data.DataColumn
        
        Private columnFECHA_MODIFICACION As Global.System.Data.DataColumn
        
        Private columnID_USUARIO_PADRE As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "BI_USUARIOS"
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
        Public ReadOnly Property ID_USUARIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_USUARIO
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
        Public ReadOnly Property ID_APLICACION_PREDETERMINADAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_APLICACION_PREDETERMINADA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ID_USUARIO_PRINCIPALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_USUARIO_PRINCIPAL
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
        Public ReadOnly Property ES_AUTENTIFICACION_WINDOWSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnES_AUTENTIFICACION_WINDOWS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ES_GRUPO_DIRECTORIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnES_GRUPO_DIRECTORIO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property PATHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPATH
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TIPO_USUARIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_USUARIO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property PASSWORDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPASSWORD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ACTIVOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnACTIVO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property DEBE_CAMBIAR_PASSWORDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDEBE_CAMBIAR_PASSWORD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property PERMITIR_PASSWORD_NULOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPERMITIR_PASSWORD_NULO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ES_GRUPOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnES_GRUPO
            End Get
        End Property
        
    End Class
    
End Class
