Option Strict Off
Option Explicit On

Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class BI_GUIDSRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBI_GUIDS = CType(Me.Table,BI_GUIDSDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_GUID() As Integer
            Get
                Return CType(Me(Me.tableBI_GUIDS.ID_GUIDColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_GUIDS.ID_GUIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property GUID() As String
            Get
                Return CType(Me(Me.tableBI_GUIDS.GUIDColumn),String)
            End Get
            Set
                Me(Me.tableBI_GUIDS.GUIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BORRADO() As Boolean
            Get
                Return CType(Me(Me.tableBI_GUIDS.BORRADOColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_GUIDS.BORRADOColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class BI_IDRow
        Inherits Global.System.Data.DataRow
        
        Private tableBI_ID As BI_IDDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBI_ID = CType(Me.Table,BI_IDDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ULTIMO_ID() As Integer
            Get
                Return CType(Me(Me.tableBI_ID.ULTIMO_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_ID.ULTIMO_IDColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class BI_LOG_SESIONESRow
        Inherits Global.System.Data.DataRow
        
        Private tableBI_LOG_SESIONES As BI_LOG_SESIONESDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBI_LOG_SESIONES = CType(Me.Table,BI_LOG_SESIONESDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_LOG_SESION() As Integer
            Get
                Return CType(Me(Me.tableBI_LOG_SESIONES.ID_LOG_SESIONColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_LOG_SESIONES.ID_LOG_SESIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FECHA() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBI_LOG_SESIONES.FECHAColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA' de la tabla 'BI_LOG_SESIONES' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_LOG_SESIONES.FECHAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property USUARIO() As String
            Get
                Return CType(Me(Me.tableBI_LOG_SESIONES.USUARIOColumn),String)
            End Get
            Set
                Me(Me.tableBI_LOG_SESIONES.USUARIOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property IP() As String
            Get
                Return CType(Me(Me.tableBI_LOG_SESIONES.IPColumn),String)
            End Get
            Set
                Me(Me.tableBI_LOG_SESIONES.IPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property VERSION_BINGO() As String
            Get
                Return CType(Me(Me.tableBI_LOG_SESIONES.VERSION_BINGOColumn),String)
            End Get
            Set
                Me(Me.tableBI_LOG_SESIONES.VERSION_BINGOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FECHA_FIN() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBI_LOG_SESIONES.FECHA_FINColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_FIN' de la tabla 'BI_LOG_SESIONES' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_LOG_SESIONES.FECHA_FINColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property USUARIO_WINDOWS() As String
            Get
                Return CType(Me(Me.tableBI_LOG_SESIONES.USUARIO_WINDOWSColumn),String)
            End Get
            Set
                Me(Me.tableBI_LOG_SESIONES.USUARIO_WINDOWSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property HOST() As String
            Get
                Return CType(Me(Me.tableBI_LOG_SESIONES.HOSTColumn),String)
            End Get
            Set
                Me(Me.tableBI_LOG_SESIONES.HOSTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property GUID_SESION() As String
            Get
                Return CType(Me(Me.tableBI_LOG_SESIONES.GUID_SESIONColumn),String)
            End Get
            Set
                Me(Me.tableBI_LOG_SESIONES.GUID_SESIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFECHANull() As Boolean
            Return Me.IsNull(Me.tableBI_LOG_SESIONES.FECHAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFECHANull()
            Me(Me.tableBI_LOG_SESIONES.FECHAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFECHA_FINNull() As Boolean
            Return Me.IsNull(Me.tableBI_LOG_SESIONES.FECHA_FINColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFECHA_FINNull()
            Me(Me.tableBI_LOG_SESIONES.FECHA_FINColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_LOG_ACCIONESRows() As BI_LOG_ACCIONESRow()
            If (Me.Table.ChildRelations("FK_BI_LOG_SESIONES_BI_LOG_ACCIONES") Is Nothing) Then
                Return New BI_LOG_ACCIONESRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_LOG_SESIONES_BI_LOG_ACCIONES")),BI_LOG_ACCIONESRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_LOG_DESCARGASRows() As BI_LOG_DESCARGASRow()
            If (Me.Table.ChildRelations("FK_BI_LOG_SESIONES_BI_LOG_DESCARGAS") Is Nothing) Then
                Return New BI_LOG_DESCARGASRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_LOG_SESIONES_BI_LOG_DESCARGAS")),BI_LOG_DESCARGASRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_LOG_CONSULTASRows() As BI_LOG_CONSULTASRow()
            If (Me.Table.ChildRelations("FK_BI_LOG_SESIONES_BI_LOG_CONSULTAS") Is Nothing) Then
                Return New BI_LOG_CONSULTASRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_LOG_SESIONES_BI_LOG_CONSULTAS")),BI_LOG_CONSULTASRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class BI_LOG_CONSULTASRow
        Inherits Global.System.Data.DataRow
        
        Private tableBI_LOG_CONSULTAS As BI_LOG_CONSULTASDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBI_LOG_CONSULTAS = CType(Me.Table,BI_LOG_CONSULTASDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_LOG_CONSULTA() As Integer
            Get
                Return CType(Me(Me.tableBI_LOG_CONSULTAS.ID_LOG_CONSULTAColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_LOG_CONSULTAS.ID_LOG_CONSULTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_LOG_SESION() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_LOG_CONSULTAS.ID_LOG_SESIONColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_LOG_SESION' de la tabla 'BI_LOG_CONSULTAS' es DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_LOG_CONSULTAS.ID_LOG_SESIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FECHA() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBI_LOG_CONSULTAS.FECHAColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA' de la tabla 'BI_LOG_CONSULTAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_LOG_CONSULTAS.FECHAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property REGISTROS() As Integer
            Get
                Return CType(Me(Me.tableBI_LOG_CONSULTAS.REGISTROSColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_LOG_CONSULTAS.REGISTROSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TIEMPO() As Integer
            Get
                Return CType(Me(Me.tableBI_LOG_CONSULTAS.TIEMPOColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_LOG_CONSULTAS.TIEMPOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SQL() As String
            Get
                Return CType(Me(Me.tableBI_LOG_CONSULTAS.SQLColumn),String)
            End Get
            Set
                Me(Me.tableBI_LOG_CONSULTAS.SQLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_LOG_SESIONESRow() As BI_LOG_SESIONESRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_LOG_SESIONES_BI_LOG_CONSULTAS")),BI_LOG_SESIONESRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_LOG_SESIONES_BI_LOG_CONSULTAS"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_LOG_SESIONNull() As Boolean
            Return Me.IsNull(Me.tableBI_LOG_CONSULTAS.ID_LOG_SESIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_LOG_SESIONNull()
            Me(Me.tableBI_LOG_CONSULTAS.ID_LOG_SESIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFECHANull() As Boolean
            Return Me.IsNull(Me.tableBI_LOG_CONSULTAS.FECHAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFECHANull()
            Me(Me.tableBI_LOG_CONSULTAS.FECHAColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class BI_LOG_DESCARGASRow
        Inherits Global.System.Data.DataRow
        
        Private tableBI_LOG_DESCARGAS As BI_LOG_DESCARGASDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBI_LOG_DESCARGAS = CType(Me.Table,BI_LOG_DESCARGASDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_LOG_DESCARGA() As Integer
            Get
                Return CType(Me(Me.tableBI_LOG_DESCARGAS.ID_LOG_DESCARGAColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_LOG_DESCARGAS.ID_LOG_DESCARGAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_LOG_SESION() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_LOG_DESCARGAS.ID_LOG_SESIONColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_LOG_SESION' de la tabla 'BI_LOG_DESCARGAS' es DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_LOG_DESCARGAS.ID_LOG_SESIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NOMBRE() As String
            Get
                Return CType(Me(Me.tableBI_LOG_DESCARGAS.NOMBREColumn),String)
            End Get
            Set
                Me(Me.tableBI_LOG_DESCARGAS.NOMBREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FECHA() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBI_LOG_DESCARGAS.FECHAColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA' de la tabla 'BI_LOG_DESCARGAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_LOG_DESCARGAS.FECHAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TIPO() As String
            Get
                Return CType(Me(Me.tableBI_LOG_DESCARGAS.TIPOColumn),String)
            End Get
            Set
                Me(Me.tableBI_LOG_DESCARGAS.TIPOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BYTES() As Integer
            Get
                Return CType(Me(Me.tableBI_LOG_DESCARGAS.BYTESColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_LOG_DESCARGAS.BYTESColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SEGUNDOS() As Integer
            Get
                Return CType(Me(Me.tableBI_LOG_DESCARGAS.SEGUNDOSColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_LOG_DESCARGAS.SEGUNDOSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TABLAS() As String
            Get
                Return CType(Me(Me.tableBI_LOG_DESCARGAS.TABLASColumn),String)
            End Get
            Set
                Me(Me.tableBI_LOG_DESCARGAS.TABLASColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_LOG_SESIONESRow() As BI_LOG_SESIONESRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_LOG_SESIONES_BI_LOG_DESCARGAS")),BI_LOG_SESIONESRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_LOG_SESIONES_BI_LOG_DESCARGAS"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_LOG_SESIONNull() As Boolean
            Return Me.IsNull(Me.tableBI_LOG_DESCARGAS.ID_LOG_SESIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_LOG_SESIONNull()
            Me(Me.tableBI_LOG_DESCARGAS.ID_LOG_SESIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFECHANull() As Boolean
            Return Me.IsNull(Me.tableBI_LOG_DESCARGAS.FECHAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFECHANull()
            Me(Me.tableBI_LOG_DESCARGAS.FECHAColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class BI_LOG_ACCIONESRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBI_LOG_ACCIONES = CType(Me.Table,BI_LOG_ACCIONESDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_LOG_ACCIONES() As Integer
            Get
                Return CType(Me(Me.tableBI_LOG_ACCIONES.ID_LOG_ACCIONESColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_LOG_ACCIONES.ID_LOG_ACCIONESColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_LOG_SESION() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_LOG_ACCIONES.ID_LOG_SESIONColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_LOG_SESION' de la tabla 'BI_LOG_ACCIONES' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_LOG_ACCIONES.ID_LOG_SESIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CLASE_UI() As String
            Get
                Return CType(Me(Me.tableBI_LOG_ACCIONES.CLASE_UIColumn),String)
            End Get
            Set
                Me(Me.tableBI_LOG_ACCIONES.CLASE_UIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ACCION() As String
            Get
                Return CType(Me(Me.tableBI_LOG_ACCIONES.ACCIONColumn),String)
            End Get
            Set
                Me(Me.tableBI_LOG_ACCIONES.ACCIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CANTIDAD() As Integer
            Get
                Return CType(Me(Me.tableBI_LOG_ACCIONES.CANTIDADColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_LOG_ACCIONES.CANTIDADColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_LOG_SESIONESRow() As BI_LOG_SESIONESRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_LOG_SESIONES_BI_LOG_ACCIONES")),BI_LOG_SESIONESRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_LOG_SESIONES_BI_LOG_ACCIONES"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_LOG_SESIONNull() As Boolean
            Return Me.IsNull(Me.tableBI_LOG_ACCIONES.ID_LOG_SESIONColumn)
        End Function
        
    End Class
    
End Class
