Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class BI_PLANIFICACIONESDataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_PLANIFICACIONESRow)
        
        Private columnID_PLANIFICACION As Global.System.Data.DataColumn
        
        Private columnID_USUARIO As Global.System.Data.DataColumn
        
        Private columnNOMBRE As Global.System.Data.DataColumn
        
        Private columnPOSICION As Global.System.Data.DataColumn
        
        Private columnFRECUENCIA As Global.System.Data.DataColumn
        
        Private columnNUM_DIAS_DIARIO As Global.System.Data.DataColumn
        
        Private columnDIAS_SEMANA As Global.System.Data.DataColumn
        
        Private columnDIAS_MES As Global.System.Data.DataColumn
        
        Private columnFECHA As Global.System.Data.DataColumn
        
        Private columnHORA As Global.System.Data.DataColumn
        
        Private columnGUARDADO_EN_REPO As Global.System.Data.DataColumn
        
        Private columnRUTA_DOCUMENTO As Global.System.Data.DataColumn
        
        Private columnENVIAR_EMAIL As Global.System.Data.DataColumn
        
        Private columnEMAIL_DE As Global.System.Data.DataColumn
        
        Private columnEMAIL_A As Global.System.Data.DataColumn
        
        Private columnEMAIL_ASUNTO As Global.System.Data.DataColumn
        
        Private columnEMAIL_CONTENIDO As Global.System.Data.DataColumn
        
        Private columnADJUNTAR_DOCUMENTO As Global.System.Data.DataColumn
        
        Private columnACTIVA As Global.System.Data.DataColumn
        
        Private columnFECHA_INICIO_ULTIMA_ACTUALIZACION As Global.System.Data.DataColumn
        
        Private columnFECHA_FIN_ULTIMA_ACTUALIZACION As Global.System.Data.DataColumn
        
        Private columnOK_ULTIMA_ACTUALIZACION As Global.System.Data.DataColumn
        
        Private columnFECHA_PROXIMA_ACTUALIZACION As Global.System.Data.DataColumn
        
        Private columnID_DOCUMENTO As Global.System.Data.DataColumn
        
        Private columnACTUALIZACION_EN_MARCHA As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "BI_PLANIFICACIONES"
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
        Public ReadOnly Property ID_PLANIFICACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_PLANIFICACION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ID_USUARIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_USUARIO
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
        Public ReadOnly Property FRECUENCIAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFRECUENCIA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property NUM_DIAS_DIARIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUM_DIAS_DIARIO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property DIAS_SEMANAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIAS_SEMANA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property DIAS_MESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIAS_MES
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property FECHAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property HORAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHORA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property GUARDADO_EN_REPOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGUARDADO_EN_REPO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property RUTA_DOCUMENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRUTA_DOCUMENTO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ENVIAR_EMAILColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnENVIAR_EMAIL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property EMAIL_DEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEMAIL_DE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property EMAIL_AColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEMAIL_A
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property EMAIL_ASUNTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEMAIL_ASUNTO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property EMAIL_CONTENIDOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEMAIL_CONTENIDO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ADJUNTAR_DOCUMENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnADJUNTAR_DOCUMENTO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ACTIVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnACTIVA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property FECHA_INICIO_ULTIMA_ACTUALIZACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA_INICIO_ULTIMA_ACTUALIZACION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property FECHA_FIN_ULTIMA_ACTUALIZACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA_FIN_ULTIMA_ACTUALIZACION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property OK_ULTIMA_ACTUALIZACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOK_ULTIMA_ACTUALIZACION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property FECHA_PROXIMA_ACTUALIZACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA_PROXIMA_ACTUALIZACION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ID_DOCUMENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_DOCUMENTO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ACTUALIZACION_EN_MARCHAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnACTUALIZACION_EN_MARCHA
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As BI_PLANIFICACIONESRow
            Get
                Return CType(Me.Rows(index),BI_PLANIFICACIONESRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_PLANIFICACIONESRowChanging As BI_PLANIFICACIONESRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_PLANIFICACIONESRowChanged As BI_PLANIFICACIONESRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_PLANIFICACIONESRowDeleting As BI_PLANIFICACIONESRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_PLANIFICACIONESRowDeleted As BI_PLANIFICACIONESRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddBI_PLANIFICACIONESRow(ByVal row As BI_PLANIFICACIONESRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddBI_PLANIFICACIONESRow( _
                    ByVal ID_PLANIFICACION As Integer,  _
                    ByVal parentBI_USUARIOSRowByFK_BI_USUARIOS_BI_PLANIFICACIONES As BI_USUARIOSRow,  _
                    ByVal NOMBRE As String,  _
                    ByVal POSICION As Integer,  _
                    ByVal FRECUENCIA As String,  _
                    ByVal NUM_DIAS_DIARIO As Integer,  _
                    ByVal DIAS_SEMANA As String,  _
                    ByVal DIAS_MES As String,  _
                    ByVal FECHA As Date,  _
                    ByVal HORA As Date,  _
                    ByVal GUARDADO_EN_REPO As Boolean,  _
                    ByVal RUTA_DOCUMENTO As String,  _
                    ByVal ENVIAR_EMAIL As Boolean,  _
                    ByVal EMAIL_DE As String,  _
                    ByVal EMAIL_A As String,  _
                    ByVal EMAIL_ASUNTO As String,  _
                    ByVal EMAIL_CONTENIDO As String,  _
                    ByVal ADJUNTAR_DOCUMENTO As Boolean,  _
                    ByVal ACTIVA As Boolean,  _
                    ByVal FECHA_INICIO_ULTIMA_ACTUALIZACION As Date,  _
                    ByVal FECHA_FIN_ULTIMA_ACTUALIZACION As Date,  _
                    ByVal OK_ULTIMA_ACTUALIZACION As Boolean,  _
                    ByVal FECHA_PROXIMA_ACTUALIZACION As Date,  _
                    ByVal ID_DOCUMENTO As Integer,  _
                    ByVal ACTUALIZACION_EN_MARCHA As Boolean) As BI_PLANIFICACIONESRow
            Dim rowBI_PLANIFICACIONESRow As BI_PLANIFICACIONESRow = CType(Me.NewRow,BI_PLANIFICACIONESRow)
            Dim columnValuesArray() As Object = New Object() {ID_PLANIFICACION, Nothing, NOMBRE, POSICION, FRECUENCIA, NUM_DIAS_DIARIO, DIAS_SEMANA, DIAS_MES, FECHA, HORA, GUARDADO_EN_REPO, RUTA_DOCUMENTO, ENVIAR_EMAIL, EMAIL_DE, EMAIL_A, EMAIL_ASUNTO, EMAIL_CONTENIDO, ADJUNTAR_DOCUMENTO, ACTIVA, FECHA_INICIO_ULTIMA_ACTUALIZACION, FECHA_FIN_ULTIMA_ACTUALIZACION, OK_ULTIMA_ACTUALIZACION, FECHA_PROXIMA_ACTUALIZACION, ID_DOCUMENTO, ACTUALIZACION_EN_MARCHA}
            If (Not (parentBI_USUARIOSRowByFK_BI_USUARIOS_BI_PLANIFICACIONES) Is Nothing) Then
                columnValuesArray(1) = parentBI_USUARIOSRowByFK_BI_USUARIOS_BI_PLANIFICACIONES(0)
            End If
            rowBI_PLANIFICACIONESRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBI_PLANIFICACIONESRow)
            Return rowBI_PLANIFICACIONESRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByID_PLANIFICACION(ByVal ID_PLANIFICACION As Integer) As BI_PLANIFICACIONESRow
            Return CType(Me.Rows.Find(New Object() {ID_PLANIFICACION}),BI_PLANIFICACIONESRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BI_PLANIFICACIONESDataTable = CType(MyBase.Clone,BI_PLANIFICACIONESDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BI_PLANIFICACIONESDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID_PLANIFICACION = MyBase.Columns("ID_PLANIFICACION")
            Me.columnID_USUARIO = MyBase.Columns("ID_USUARIO")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnPOSICION = MyBase.Columns("POSICION")
            Me.columnFRECUENCIA = MyBase.Columns("FRECUENCIA")
            Me.columnNUM_DIAS_DIARIO = MyBase.Columns("NUM_DIAS_DIARIO")
            Me.columnDIAS_SEMANA = MyBase.Columns("DIAS_SEMANA")
            Me.columnDIAS_MES = MyBase.Columns("DIAS_MES")
            Me.columnFECHA = MyBase.Columns("FECHA")
            Me.columnHORA = MyBase.Columns("HORA")
            Me.columnGUARDADO_EN_REPO = MyBase.Columns("GUARDADO_EN_REPO")
            Me.columnRUTA_DOCUMENTO = MyBase.Columns("RUTA_DOCUMENTO")
            Me.columnENVIAR_EMAIL = MyBase.Columns("ENVIAR_EMAIL")
            Me.columnEMAIL_DE = MyBase.Columns("EMAIL_DE")
            Me.columnEMAIL_A = MyBase.Columns("EMAIL_A")
            Me.columnEMAIL_ASUNTO = MyBase.Columns("EMAIL_ASUNTO")
            Me.columnEMAIL_CONTENIDO = MyBase.Columns("EMAIL_CONTENIDO")
            Me.columnADJUNTAR_DOCUMENTO = MyBase.Columns("ADJUNTAR_DOCUMENTO")
            Me.columnACTIVA = MyBase.Columns("ACTIVA")
            Me.columnFECHA_INICIO_ULTIMA_ACTUALIZACION = MyBase.Columns("FECHA_INICIO_ULTIMA_ACTUALIZACION")
            Me.columnFECHA_FIN_ULTIMA_ACTUALIZACION = MyBase.Columns("FECHA_FIN_ULTIMA_ACTUALIZACION")
            Me.columnOK_ULTIMA_ACTUALIZACION = MyBase.Columns("OK_ULTIMA_ACTUALIZACION")
            Me.columnFECHA_PROXIMA_ACTUALIZACION = MyBase.Columns("FECHA_PROXIMA_ACTUALIZACION")
            Me.columnID_DOCUMENTO = MyBase.Columns("ID_DOCUMENTO")
            Me.columnACTUALIZACION_EN_MARCHA = MyBase.Columns("ACTUALIZACION_EN_MARCHA")
        End Sub
        
    End Class
    
End Class
