Option Strict Off
Option Explicit On

Partial Public Class dsBingoExcel
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BIE_FILTROSRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_OBJETO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBIE_FILTROS.ID_OBJETOColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_OBJETO' de la tabla 'BIE_FILTROS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBIE_FILTROS.ID_OBJETOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OPERADOR() As String
            Get
                Try 
                    Return CType(Me(Me.tableBIE_FILTROS.OPERADORColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'OPERADOR' de la tabla 'BIE_FILTROS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBIE_FILTROS.OPERADORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OPERANDO_LOV() As String
            Get
                Try 
                    Return CType(Me(Me.tableBIE_FILTROS.OPERANDO_LOVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'OPERANDO_LOV' de la tabla 'BIE_FILTROS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBIE_FILTROS.OPERANDO_LOVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OPERANDO_CHAR() As String
            Get
                Try 
                    Return CType(Me(Me.tableBIE_FILTROS.OPERANDO_CHARColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'OPERANDO_CHAR' de la tabla 'BIE_FILTROS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBIE_FILTROS.OPERANDO_CHARColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OPERANDO_INT() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBIE_FILTROS.OPERANDO_INTColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'OPERANDO_INT' de la tabla 'BIE_FILTROS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBIE_FILTROS.OPERANDO_INTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OPERANDO_DEC() As Single
            Get
                Try 
                    Return CType(Me(Me.tableBIE_FILTROS.OPERANDO_DECColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'OPERANDO_DEC' de la tabla 'BIE_FILTROS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBIE_FILTROS.OPERANDO_DECColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ARRASTRAR_FILTRO() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableBIE_FILTROS.ARRASTRAR_FILTROColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ARRASTRAR_FILTRO' de la tabla 'BIE_FILTROS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBIE_FILTROS.ARRASTRAR_FILTROColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FILTRO_EXPLORACION() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableBIE_FILTROS.FILTRO_EXPLORACIONColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FILTRO_EXPLORACION' de la tabla 'BIE_FILTROS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBIE_FILTROS.FILTRO_EXPLORACIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FILTRO_PARAMETRO() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableBIE_FILTROS.FILTRO_PARAMETROColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FILTRO_PARAMETRO' de la tabla 'BIE_FILTROS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBIE_FILTROS.FILTRO_PARAMETROColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NOMBRE_PARAMETRO() As String
            Get
                Try 
                    Return CType(Me(Me.tableBIE_FILTROS.NOMBRE_PARAMETROColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NOMBRE_PARAMETRO' de la tabla 'BIE_FILTROS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBIE_FILTROS.NOMBRE_PARAMETROColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ACTIVO() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableBIE_FILTROS.ACTIVOColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ACTIVO' de la tabla 'BIE_FILTROS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBIE_FILTROS.ACTIVOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_COLUMNA() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBIE_FILTROS.ID_COLUMNAColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_COLUMNA' de la tabla 'BIE_FILTROS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBIE_FILTROS.ID_COLUMNAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BIE_FILTROSRowParent() As BIE_FILTROSRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("BIE_FILTROS_BIE_FILTROS")),BIE_FILTROSRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("BIE_FILTROS_BIE_FILTROS"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BIE_CONSULTASRow() As BIE_CONSULTASRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BIE_CONSULTAS_BIE_FILTROS")),BIE_CONSULTASRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BIE_CONSULTAS_BIE_FILTROS"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BIE_COLUMNASRow() As BIE_COLUMNASRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("BIE_COLUMNAS_BIE_FILTROS")),BIE_COLUMNASRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("BIE_COLUMNAS_BIE_FILTROS"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_CONSULTANull() As Boolean
            Return Me.IsNull(Me.tableBIE_FILTROS.ID_CONSULTAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_CONSULTANull()
            Me(Me.tableBIE_FILTROS.ID_CONSULTAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsNOMBRENull() As Boolean
            Return Me.IsNull(Me.tableBIE_FILTROS.NOMBREColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetNOMBRENull()
            Me(Me.tableBIE_FILTROS.NOMBREColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsTIPO_UNIONNull() As Boolean
            Return Me.IsNull(Me.tableBIE_FILTROS.TIPO_UNIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetTIPO_UNIONNull()
            Me(Me.tableBIE_FILTROS.TIPO_UNIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_PADRENull() As Boolean
            Return Me.IsNull(Me.tableBIE_FILTROS.ID_PADREColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_PADRENull()
            Me(Me.tableBIE_FILTROS.ID_PADREColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsAUTONOMBRENull() As Boolean
            Return Me.IsNull(Me.tableBIE_FILTROS.AUTONOMBREColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetAUTONOMBRENull()
            Me(Me.tableBIE_FILTROS.AUTONOMBREColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_OBJETONull() As Boolean
            Return Me.IsNull(Me.tableBIE_FILTROS.ID_OBJETOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_OBJETONull()
            Me(Me.tableBIE_FILTROS.ID_OBJETOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsOPERADORNull() As Boolean
            Return Me.IsNull(Me.tableBIE_FILTROS.OPERADORColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetOPERADORNull()
            Me(Me.tableBIE_FILTROS.OPERADORColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsOPERANDO_LOVNull() As Boolean
            Return Me.IsNull(Me.tableBIE_FILTROS.OPERANDO_LOVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetOPERANDO_LOVNull()
            Me(Me.tableBIE_FILTROS.OPERANDO_LOVColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsOPERANDO_CHARNull() As Boolean
            Return Me.IsNull(Me.tableBIE_FILTROS.OPERANDO_CHARColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetOPERANDO_CHARNull()
            Me(Me.tableBIE_FILTROS.OPERANDO_CHARColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsOPERANDO_INTNull() As Boolean
            Return Me.IsNull(Me.tableBIE_FILTROS.OPERANDO_INTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetOPERANDO_INTNull()
            Me(Me.tableBIE_FILTROS.OPERANDO_INTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsOPERANDO_DECNull() As Boolean
            Return Me.IsNull(Me.tableBIE_FILTROS.OPERANDO_DECColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetOPERANDO_DECNull()
            Me(Me.tableBIE_FILTROS.OPERANDO_DECColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsARRASTRAR_FILTRONull() As Boolean
            Return Me.IsNull(Me.tableBIE_FILTROS.ARRASTRAR_FILTROColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetARRASTRAR_FILTRONull()
            Me(Me.tableBIE_FILTROS.ARRASTRAR_FILTROColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFILTRO_EXPLORACIONNull() As Boolean
            Return Me.IsNull(Me.tableBIE_FILTROS.FILTRO_EXPLORACIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFILTRO_EXPLORACIONNull()
            Me(Me.tableBIE_FILTROS.FILTRO_EXPLORACIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFILTRO_PARAMETRONull() As Boolean
            Return Me.IsNull(Me.tableBIE_FILTROS.FILTRO_PARAMETROColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFILTRO_PARAMETRONull()
            Me(Me.tableBIE_FILTROS.FILTRO_PARAMETROColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsNOMBRE_PARAMETRONull() As Boolean
            Return Me.IsNull(Me.tableBIE_FILTROS.NOMBRE_PARAMETROColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetNOMBRE_PARAMETRONull()
            Me(Me.tableBIE_FILTROS.NOMBRE_PARAMETROColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsACTIVONull() As Boolean
            Return Me.IsNull(Me.tableBIE_FILTROS.ACTIVOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetACTIVONull()
            Me(Me.tableBIE_FILTROS.ACTIVOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_COLUMNANull() As Boolean
            Return Me.IsNull(Me.tableBIE_FILTROS.ID_COLUMNAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_COLUMNANull()
            Me(Me.tableBIE_FILTROS.ID_COLUMNAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBIE_FILTROSRows() As BIE_FILTROSRow()
            If (Me.Table.ChildRelations("BIE_FILTROS_BIE_FILTROS") Is Nothing) Then
                Return New BIE_FILTROSRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("BIE_FILTROS_BIE_FILTROS")),BIE_FILTROSRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class BIE_PARAMETROSRow
        Inherits Global.System.Data.DataRow
        
        Private tableBIE_PARAMETROS As BIE_PARAMETROSDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBIE_PARAMETROS = CType(Me.Table,BIE_PARAMETROSDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_PARAMETRO_EXCEL() As Integer
            Get
                Return CType(Me(Me.tableBIE_PARAMETROS.ID_PARAMETRO_EXCELColumn),Integer)
            End Get
            Set
                Me(Me.tableBIE_PARAMETROS.ID_PARAMETRO_EXCELColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_CONSULTA() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBIE_PARAMETROS.ID_CONSULTAColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_CONSULTA' de la tabla 'BIE_PARAMETROS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBIE_PARAMETROS.ID_CONSULTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_PARAMETRO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBIE_PARAMETROS.ID_PARAMETROColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_PARAMETRO' de la tabla 'BIE_PARAMETROS' es DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableBIE_PARAMETROS.ID_PARAMETROColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CAMPO() As String
            Get
                Try 
                    Return CType(Me(Me.tableBIE_PARAMETROS.CAMPOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CAMPO' de la tabla 'BIE_PARAMETROS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBIE_PARAMETROS.CAMPOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property VALOR_CONSTANTE() As String
            Get
                Try 
                    Return CType(Me(Me.tableBIE_PARAMETROS.VALOR_CONSTANTEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'VALOR_CONSTANTE' de la tabla 'BIE_PARAMETROS' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableBIE_PARAMETROS.VALOR_CONSTANTEColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
