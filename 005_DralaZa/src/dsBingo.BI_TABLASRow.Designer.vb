Option Strict Off
Option Explicit On

Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BI_TABLASRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PROPIETARIO() As String
            Get
                Return CType(Me(Me.tableBI_TABLAS.PROPIETARIOColumn),String)
            End Get
            Set
                Me(Me.tableBI_TABLAS.PROPIETARIOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NOMBRE_TABLA() As String
            Get
                Return CType(Me(Me.tableBI_TABLAS.NOMBRE_TABLAColumn),String)
            End Get
            Set
                Me(Me.tableBI_TABLAS.NOMBRE_TABLAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CLAUSULA_WHERE() As String
            Get
                Return CType(Me(Me.tableBI_TABLAS.CLAUSULA_WHEREColumn),String)
            End Get
            Set
                Me(Me.tableBI_TABLAS.CLAUSULA_WHEREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FECHA_CREACION() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBI_TABLAS.FECHA_CREACIONColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_CREACION' de la tabla 'BI_TABLAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_TABLAS.FECHA_CREACIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FECHA_MODIFICACION() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBI_TABLAS.FECHA_MODIFICACIONColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_MODIFICACION' de la tabla 'BI_TABLAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_TABLAS.FECHA_MODIFICACIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ES_VISTA() As Boolean
            Get
                Return CType(Me(Me.tableBI_TABLAS.ES_VISTAColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_TABLAS.ES_VISTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ESTADO() As String
            Get
                Return CType(Me(Me.tableBI_TABLAS.ESTADOColumn),String)
            End Get
            Set
                Me(Me.tableBI_TABLAS.ESTADOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NUMERO_REGISTROS() As Integer
            Get
                Return CType(Me(Me.tableBI_TABLAS.NUMERO_REGISTROSColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_TABLAS.NUMERO_REGISTROSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DESCRIPCION() As String
            Get
                Return CType(Me(Me.tableBI_TABLAS.DESCRIPCIONColumn),String)
            End Get
            Set
                Me(Me.tableBI_TABLAS.DESCRIPCIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SQL_LIBRE() As String
            Get
                Return CType(Me(Me.tableBI_TABLAS.SQL_LIBREColumn),String)
            End Get
            Set
                Me(Me.tableBI_TABLAS.SQL_LIBREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ES_TABLA_DERIVADA() As Boolean
            Get
                Return CType(Me(Me.tableBI_TABLAS.ES_TABLA_DERIVADAColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_TABLAS.ES_TABLA_DERIVADAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FECHA_COMPROBACION() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBI_TABLAS.FECHA_COMPROBACIONColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_COMPROBACION' de la tabla 'BI_TABLAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_TABLAS.FECHA_COMPROBACIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ES_TABLA_TIEMPO() As Boolean
            Get
                Return CType(Me(Me.tableBI_TABLAS.ES_TABLA_TIEMPOColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_TABLAS.ES_TABLA_TIEMPOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CAMPOS_ORDER_BY() As String
            Get
                Return CType(Me(Me.tableBI_TABLAS.CAMPOS_ORDER_BYColumn),String)
            End Get
            Set
                Me(Me.tableBI_TABLAS.CAMPOS_ORDER_BYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_CATALOGOSRow() As BI_CATALOGOSRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_CATALOGOS_BI_TABLAS")),BI_CATALOGOSRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_CATALOGOS_BI_TABLAS"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_CATALOGONull() As Boolean
            Return Me.IsNull(Me.tableBI_TABLAS.ID_CATALOGOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_CATALOGONull()
            Me(Me.tableBI_TABLAS.ID_CATALOGOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_TABLA_DETALLENull() As Boolean
            Return Me.IsNull(Me.tableBI_TABLAS.ID_TABLA_DETALLEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_TABLA_DETALLENull()
            Me(Me.tableBI_TABLAS.ID_TABLA_DETALLEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_TABLA_ADICIONAL1Null() As Boolean
            Return Me.IsNull(Me.tableBI_TABLAS.ID_TABLA_ADICIONAL1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_TABLA_ADICIONAL1Null()
            Me(Me.tableBI_TABLAS.ID_TABLA_ADICIONAL1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_TABLA_ADICIONAL2Null() As Boolean
            Return Me.IsNull(Me.tableBI_TABLAS.ID_TABLA_ADICIONAL2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_TABLA_ADICIONAL2Null()
            Me(Me.tableBI_TABLAS.ID_TABLA_ADICIONAL2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_TABLA_ADICIONAL3Null() As Boolean
            Return Me.IsNull(Me.tableBI_TABLAS.ID_TABLA_ADICIONAL3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_TABLA_ADICIONAL3Null()
            Me(Me.tableBI_TABLAS.ID_TABLA_ADICIONAL3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_CAMPO_YEARNull() As Boolean
            Return Me.IsNull(Me.tableBI_TABLAS.ID_CAMPO_YEARColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_CAMPO_YEARNull()
            Me(Me.tableBI_TABLAS.ID_CAMPO_YEARColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_CAMPO_QUARTERNull() As Boolean
            Return Me.IsNull(Me.tableBI_TABLAS.ID_CAMPO_QUARTERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_CAMPO_QUARTERNull()
            Me(Me.tableBI_TABLAS.ID_CAMPO_QUARTERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_CAMPO_MONTHNull() As Boolean
            Return Me.IsNull(Me.tableBI_TABLAS.ID_CAMPO_MONTHColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_CAMPO_MONTHNull()
            Me(Me.tableBI_TABLAS.ID_CAMPO_MONTHColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFECHA_CREACIONNull() As Boolean
            Return Me.IsNull(Me.tableBI_TABLAS.FECHA_CREACIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFECHA_CREACIONNull()
            Me(Me.tableBI_TABLAS.FECHA_CREACIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFECHA_MODIFICACIONNull() As Boolean
            Return Me.IsNull(Me.tableBI_TABLAS.FECHA_MODIFICACIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFECHA_MODIFICACIONNull()
            Me(Me.tableBI_TABLAS.FECHA_MODIFICACIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFECHA_COMPROBACIONNull() As Boolean
            Return Me.IsNull(Me.tableBI_TABLAS.FECHA_COMPROBACIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFECHA_COMPROBACIONNull()
            Me(Me.tableBI_TABLAS.FECHA_COMPROBACIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_CAMPOSRows() As BI_CAMPOSRow()
            If (Me.Table.ChildRelations("FK_BI_TABLAS_BI_CAMPOS") Is Nothing) Then
                Return New BI_CAMPOSRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_TABLAS_BI_CAMPOS")),BI_CAMPOSRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class BI_CAMPOSRow
        Inherits Global.System.Data.DataRow
        
        Private tableBI_CAMPOS As BI_CAMPOSDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBI_CAMPOS = CType(Me.Table,BI_CAMPOSDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_CAMPO() As Integer
            Get
                Return CType(Me(Me.tableBI_CAMPOS.ID_CAMPOColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_CAMPOS.ID_CAMPOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_TABLA() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_CAMPOS.ID_TABLAColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_TABLA' de la tabla 'BI_CAMPOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_CAMPOS.ID_TABLAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_TECNOLOGIA_TIPO_DATO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_CAMPOS.ID_TECNOLOGIA_TIPO_DATOColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_TECNOLOGIA_TIPO_DATO' de la tabla 'BI_CAMPOS' es DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_CAMPOS.ID_TECNOLOGIA_TIPO_DATOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_TIPO_DATO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_CAMPOS.ID_TIPO_DATOColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_TIPO_DATO' de la tabla 'BI_CAMPOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_CAMPOS.ID_TIPO_DATOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NOMBRE() As String
            Get
                Return CType(Me(Me.tableBI_CAMPOS.NOMBREColumn),String)
            End Get
            Set
                Me(Me.tableBI_CAMPOS.NOMBREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property POSICION() As Integer
            Get
                Return CType(Me(Me.tableBI_CAMPOS.POSICIONColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_CAMPOS.POSICIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CHAR_LONGITUD() As Integer
            Get
                Return CType(Me(Me.tableBI_CAMPOS.CHAR_LONGITUDColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_CAMPOS.CHAR_LONGITUDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PRECISION() As Integer
            Get
                Return CType(Me(Me.tableBI_CAMPOS.PRECISIONColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_CAMPOS.PRECISIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ESCALA() As Integer
            Get
                Return CType(Me(Me.tableBI_CAMPOS.ESCALAColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_CAMPOS.ESCALAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ESTADO() As String
            Get
                Return CType(Me(Me.tableBI_CAMPOS.ESTADOColumn),String)
            End Get
            Set
                Me(Me.tableBI_CAMPOS.ESTADOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ES_ID() As Boolean
            Get
                Return CType(Me(Me.tableBI_CAMPOS.ES_IDColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_CAMPOS.ES_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ES_DESCRIPCION() As Boolean
            Get
                Return CType(Me(Me.tableBI_CAMPOS.ES_DESCRIPCIONColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_CAMPOS.ES_DESCRIPCIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ES_CODIGO() As Boolean
            Get
                Return CType(Me(Me.tableBI_CAMPOS.ES_CODIGOColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_CAMPOS.ES_CODIGOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ES_INDICADOR() As Boolean
            Get
                Return CType(Me(Me.tableBI_CAMPOS.ES_INDICADORColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_CAMPOS.ES_INDICADORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TIPO_AGREGACION() As String
            Get
                Return CType(Me(Me.tableBI_CAMPOS.TIPO_AGREGACIONColumn),String)
            End Get
            Set
                Me(Me.tableBI_CAMPOS.TIPO_AGREGACIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_TABLASRow() As BI_TABLASRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_TABLAS_BI_CAMPOS")),BI_TABLASRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_TABLAS_BI_CAMPOS"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_TABLANull() As Boolean
            Return Me.IsNull(Me.tableBI_CAMPOS.ID_TABLAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_TABLANull()
            Me(Me.tableBI_CAMPOS.ID_TABLAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_TECNOLOGIA_TIPO_DATONull() As Boolean
            Return Me.IsNull(Me.tableBI_CAMPOS.ID_TECNOLOGIA_TIPO_DATOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_TECNOLOGIA_TIPO_DATONull()
            Me(Me.tableBI_CAMPOS.ID_TECNOLOGIA_TIPO_DATOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_TIPO_DATONull() As Boolean
            Return Me.IsNull(Me.tableBI_CAMPOS.ID_TIPO_DATOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_TIPO_DATONull()
            Me(Me.tableBI_CAMPOS.ID_TIPO_DATOColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class BI_PARAMETROS_CATALOGORow
        Inherits Global.System.Data.DataRow
        
        Private tableBI_PARAMETROS_CATALOGO As BI_PARAMETROS_CATALOGODataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBI_PARAMETROS_CATALOGO = CType(Me.Table,BI_PARAMETROS_CATALOGODataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_PARAMETRO_CATALOGO() As Integer
            Get
                Return CType(Me(Me.tableBI_PARAMETROS_CATALOGO.ID_PARAMETRO_CATALOGOColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_PARAMETROS_CATALOGO.ID_PARAMETRO_CATALOGOColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
