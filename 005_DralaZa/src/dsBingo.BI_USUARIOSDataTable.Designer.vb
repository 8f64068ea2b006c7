Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BI_USUARIOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_USUARIOSRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property FECHA_PASSWORDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA_PASSWORD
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
        Public ReadOnly Property ID_USUARIO_PADREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_USUARIO_PADRE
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As BI_USUARIOSRow
            Get
                Return CType(Me.Rows(index),BI_USUARIOSRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_USUARIOSRowChanging As BI_USUARIOSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_USUARIOSRowChanged As BI_USUARIOSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_USUARIOSRowDeleting As BI_USUARIOSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_USUARIOSRowDeleted As BI_USUARIOSRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddBI_USUARIOSRow(ByVal row As BI_USUARIOSRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddBI_USUARIOSRow(ByVal ID_USUARIO As Integer, ByVal parentBI_REPOSITORIOSRowByFK_BI_REPOSITORIOS_BI_USUARIOS As BI_REPOSITORIOSRow, ByVal ID_APLICACION_PREDETERMINADA As Integer, ByVal ID_USUARIO_PRINCIPAL As Integer, ByVal NOMBRE As String, ByVal POSICION As Integer, ByVal DESCRIPCION As String, ByVal ES_AUTENTIFICACION_WINDOWS As Boolean, ByVal ES_GRUPO_DIRECTORIO As Boolean, ByVal PATH As String, ByVal TIPO_USUARIO As String, ByVal PASSWORD As String, ByVal ACTIVO As Boolean, ByVal DEBE_CAMBIAR_PASSWORD As Boolean, ByVal PERMITIR_PASSWORD_NULO As Boolean, ByVal ES_GRUPO As Boolean, ByVal FECHA_PASSWORD As Date, ByVal FECHA_CREACION As Date, ByVal FECHA_MODIFICACION As Date, ByVal parentBI_USUARIOSRowByFK_BI_USUARIOS_BI_USUARIOS As BI_USUARIOSRow) As BI_USUARIOSRow
            Dim rowBI_USUARIOSRow As BI_USUARIOSRow = CType(Me.NewRow,BI_USUARIOSRow)
            Dim columnValuesArray() As Object = New Object() {ID_USUARIO, Nothing, ID_APLICACION_PREDETERMINADA, ID_USUARIO_PRINCIPAL, NOMBRE, POSICION, DESCRIPCION, ES_AUTENTIFICACION_WINDOWS, ES_GRUPO_DIRECTORIO, PATH, TIPO_USUARIO, PASSWORD, ACTIVO, DEBE_CAMBIAR_PASSWORD, PERMITIR_PASSWORD_NULO, ES_GRUPO, FECHA_PASSWORD, FECHA_CREACION, FECHA_MODIFICACION, Nothing}
            If (Not (parentBI_REPOSITORIOSRowByFK_BI_REPOSITORIOS_BI_USUARIOS) Is Nothing) Then
                columnValuesArray(1) = parentBI_REPOSITORIOSRowByFK_BI_REPOSITORIOS_BI_USUARIOS(0)
            End If
            If (Not (parentBI_USUARIOSRowByFK_BI_USUARIOS_BI_USUARIOS) Is Nothing) Then
                columnValuesArray(19) = parentBI_USUARIOSRowByFK_BI_USUARIOS_BI_USUARIOS(0)
            End If
            rowBI_USUARIOSRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBI_USUARIOSRow)
            Return rowBI_USUARIOSRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByID_USUARIO(ByVal ID_USUARIO As Integer) As BI_USUARIOSRow
            Return CType(Me.Rows.Find(New Object() {ID_USUARIO}),BI_USUARIOSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BI_USUARIOSDataTable = CType(MyBase.Clone,BI_USUARIOSDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BI_USUARIOSDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID_USUARIO = MyBase.Columns("ID_USUARIO")
            Me.columnID_REPOSITORIO = MyBase.Columns("ID_REPOSITORIO")
            Me.columnID_APLICACION_PREDETERMINADA = MyBase.Columns("ID_APLICACION_PREDETERMINADA")
            Me.columnID_USUARIO_PRINCIPAL = MyBase.Columns("ID_USUARIO_PRINCIPAL")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnPOSICION = MyBase.Columns("POSICION")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnES_AUTENTIFICACION_WINDOWS = MyBase.Columns("ES_AUTENTIFICACION_WINDOWS")
            Me.columnES_GRUPO_DIRECTORIO = MyBase.Columns("ES_GRUPO_DIRECTORIO")
            Me.columnPATH = MyBase.Columns("PATH")
            Me.columnTIPO_USUARIO = MyBase.Columns("TIPO_USUARIO")
            Me.columnPASSWORD = MyBase.Columns("PASSWORD")
            Me.columnACTIVO = MyBase.Columns("ACTIVO")
            Me.columnDEBE_CAMBIAR_PASSWORD = MyBase.Columns("DEBE_CAMBIAR_PASSWORD")
            Me.columnPERMITIR_PASSWORD_NULO = MyBase.Columns("PERMITIR_PASSWORD_NULO")
            Me.columnES_GRUPO = MyBase.Columns("ES_GRUPO")
            Me.columnFECHA_PASSWORD = MyBase.Columns("FECHA_PASSWORD")
            Me.columnFECHA_CREACION = MyBase.Columns("FECHA_CREACION")
            Me.columnFECHA_MODIFICACION = MyBase.Columns("FECHA_MODIFICACION")
            Me.columnID_USUARIO_PADRE = MyBase.Columns("ID_USUARIO_PADRE")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID_USUARIO = New Global.System.Data.DataColumn("ID_USUARIO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_USUARIO)
            Me.columnID_REPOSITORIO = New Global.System.Data.DataColumn("ID_REPOSITORIO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_REPOSITORIO)
            Me.columnID_APLICACION_PREDETERMINADA = New Global.System.Data.DataColumn("ID_APLICACION_PREDETERMINADA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_APLICACION_PREDETERMINADA)
            Me.columnID_USUARIO_PRINCIPAL = New Global.System.Data.DataColumn("ID_USUARIO_PRINCIPAL", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_USUARIO_PRINCIPAL)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnPOSICION = New Global.System.Data.DataColumn("POSICION", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOSICION)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnES_AUTENTIFICACION_WINDOWS = New Global.System.Data.DataColumn("ES_AUTENTIFICACION_WINDOWS", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnES_AUTENTIFICACION_WINDOWS)
            Me.columnES_GRUPO_DIRECTORIO = New Global.System.Data.DataColumn("ES_GRUPO_DIRECTORIO", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnES_GRUPO_DIRECTORIO)
            Me.columnPATH = New Global.System.Data.DataColumn("PATH", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPATH)
            Me.columnTIPO_USUARIO = New Global.System.Data.DataColumn("TIPO_USUARIO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_USUARIO)
            Me.columnPASSWORD = New Global.System.Data.DataColumn("PASSWORD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPASSWORD)
            Me.columnACTIVO = New Global.System.Data.DataColumn("ACTIVO", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnACTIVO)
            Me.columnDEBE_CAMBIAR_PASSWORD = New Global.System.Data.DataColumn("DEBE_CAMBIAR_PASSWORD", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEBE_CAMBIAR_PASSWORD)
            Me.columnPERMITIR_PASSWORD_NULO = New Global.System.Data.DataColumn("PERMITIR_PASSWORD_NULO", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPERMITIR_PASSWORD_NULO)
            Me.columnES_GRUPO = New Global.System.Data.DataColumn("ES_GRUPO", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnES_GRUPO)
            Me.columnFECHA_PASSWORD = New Global.System.Data.DataColumn("FECHA_PASSWORD", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_PASSWORD)
            Me.columnFECHA_CREACION = New Global.System.Data.DataColumn("FECHA_CREACION", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_CREACION)
            Me.columnFECHA_MODIFICACION = New Global.System.Data.DataColumn("FECHA_MODIFICACION", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_MODIFICACION)
            Me.columnID_USUARIO_PADRE = New Global.System.Data.DataColumn("ID_USUARIO_PADRE", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_USUARIO_PADRE)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID_USUARIO}, true))
            Me.columnID_USUARIO.AllowDBNull = false
            Me.columnID_USUARIO.Unique = true
            Me.columnNOMBRE.AllowDBNull = false
            Me.columnNOMBRE.DefaultValue = CType("",String)
            Me.columnNOMBRE.MaxLength = 100
            Me.columnPOSICION.AllowDBNull = false
            Me.columnPOSICION.DefaultValue = CType(-1,Integer)
            Me.columnDESCRIPCION.AllowDBNull = false
            Me.columnDESCRIPCION.DefaultValue = CType("",String)
            Me.columnDESCRIPCION.MaxLength = 1000
            Me.columnES_AUTENTIFICACION_WINDOWS.AllowDBNull = false
            Me.columnES_AUTENTIFICACION_WINDOWS.DefaultValue = CType(false,Boolean)
            Me.columnES_GRUPO_DIRECTORIO.AllowDBNull = false
            Me.columnES_GRUPO_DIRECTORIO.DefaultValue = CType(false,Boolean)
            Me.columnPATH.AllowDBNull = false
            Me.columnPATH.DefaultValue = CType("",String)
            Me.columnPATH.MaxLength = 1000
            Me.columnTIPO_USUARIO.AllowDBNull = false
            Me.columnTIPO_USUARIO.DefaultValue = CType("",String)
            Me.columnTIPO_USUARIO.MaxLength = 25
            Me.columnPASSWORD.AllowDBNull = false
            Me.columnPASSWORD.DefaultValue = CType("",String)
            Me.columnPASSWORD.MaxLength = 1000
            Me.columnACTIVO.AllowDBNull = false
            Me.columnACTIVO.DefaultValue = CType(true,Boolean)
            Me.columnDEBE_CAMBIAR_PASSWORD.AllowDBNull = false
            Me.columnDEBE_CAMBIAR_PASSWORD.DefaultValue = CType(false,Boolean)
            Me.columnPERMITIR_PASSWORD_NULO.AllowDBNull = false
            Me.columnPERMITIR_PASSWORD_NULO.DefaultValue = CType(true,Boolean)
            Me.columnES_GRUPO.AllowDBNull = false
            Me.columnES_GRUPO.DefaultValue = CType(false,Boolean)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewBI_USUARIOSRow() As BI_USUARIOSRow
            Return CType(Me.NewRow,BI_USUARIOSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BI_USUARIOSRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BI_USUARIOSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent BI_USUARIOSRowChanged(Me, New BI_USUARIOSRowChangeEvent(CType(e.Row,BI_USUARIOSRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent BI_USUARIOSRowChanging(Me, New BI_USUARIOSRowChangeEvent(CType(e.Row,BI_USUARIOSRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent BI_USUARIOSRowDeleted(Me, New BI_USUARIOSRowChangeEvent(CType(e.Row,BI_USUARIOSRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent BI_USUARIOSRowDeleting(Me, New BI_USUARIOSRowChangeEvent(CType(e.Row,BI_USUARIOSRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemoveBI_USUARIOSRow(ByVal row As BI_USUARIOSRow)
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
            attribute2.FixedValue = "BI_USUARIOSDataTable"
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
    
End Class
