Partial Public Class dsBingoExcel
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BIE_CONSULTASRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TIPO_ACTUALIZACION_DESPUES() As String
            Get
                Try 
                    Return CType(Me(Me.tableBIE_CONSULTAS.TIPO_ACTUALIZACION_DESPUESColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_ACTUALIZACION_DESPUES' de la tabla 'BIE_CONSULTAS' "& _ 
                            "es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBIE_CONSULTAS.TIPO_ACTUALIZACION_DESPUESColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property REGISTROS_ULTIMA_EJECUCION() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBIE_CONSULTAS.REGISTROS_ULTIMA_EJECUCIONColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTROS_ULTIMA_EJECUCION' de la tabla 'BIE_CONSULTAS' es"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBIE_CONSULTAS.REGISTROS_ULTIMA_EJECUCIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SEGUNDOS_ULTIMA_EJECUCION() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBIE_CONSULTAS.SEGUNDOS_ULTIMA_EJECUCIONColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SEGUNDOS_ULTIMA_EJECUCION' de la tabla 'BIE_CONSULTAS' es "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBIE_CONSULTAS.SEGUNDOS_ULTIMA_EJECUCIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_CATALOGO_PREACCION() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBIE_CONSULTAS.ID_CATALOGO_PREACCIONColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_CATALOGO_PREACCION' de la tabla 'BIE_CONSULTAS' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableBIE_CONSULTAS.ID_CATALOGO_PREACCIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_PREACCION() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBIE_CONSULTAS.ID_PREACCIONColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_PREACCION' de la tabla 'BIE_CONSULTAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBIE_CONSULTAS.ID_PREACCIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_CATALOGO_POSTACCION() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBIE_CONSULTAS.ID_CATALOGO_POSTACCIONColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_CATALOGO_POSTACCION' de la tabla 'BIE_CONSULTAS' es DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBIE_CONSULTAS.ID_CATALOGO_POSTACCIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_POSTACCION() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBIE_CONSULTAS.ID_POSTACCIONColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_POSTACCION' de la tabla 'BIE_CONSULTAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBIE_CONSULTAS.ID_POSTACCIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsAUTONOMBRENull() As Boolean
            Return Me.IsNull(Me.tableBIE_CONSULTAS.AUTONOMBREColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetAUTONOMBRENull()
            Me(Me.tableBIE_CONSULTAS.AUTONOMBREColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsNOMBRENull() As Boolean
            Return Me.IsNull(Me.tableBIE_CONSULTAS.NOMBREColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetNOMBRENull()
            Me(Me.tableBIE_CONSULTAS.NOMBREColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_CATALOGONull() As Boolean
            Return Me.IsNull(Me.tableBIE_CONSULTAS.ID_CATALOGOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_CATALOGONull()
            Me(Me.tableBIE_CONSULTAS.ID_CATALOGOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_CATALOGO_ACCIONNull() As Boolean
            Return Me.IsNull(Me.tableBIE_CONSULTAS.ID_CATALOGO_ACCIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_CATALOGO_ACCIONNull()
            Me(Me.tableBIE_CONSULTAS.ID_CATALOGO_ACCIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_ACCIONNull() As Boolean
            Return Me.IsNull(Me.tableBIE_CONSULTAS.ID_ACCIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_ACCIONNull()
            Me(Me.tableBIE_CONSULTAS.ID_ACCIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsTIPO_ACTUALIZACION_DESPUESNull() As Boolean
            Return Me.IsNull(Me.tableBIE_CONSULTAS.TIPO_ACTUALIZACION_DESPUESColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetTIPO_ACTUALIZACION_DESPUESNull()
            Me(Me.tableBIE_CONSULTAS.TIPO_ACTUALIZACION_DESPUESColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsREGISTROS_ULTIMA_EJECUCIONNull() As Boolean
            Return Me.IsNull(Me.tableBIE_CONSULTAS.REGISTROS_ULTIMA_EJECUCIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetREGISTROS_ULTIMA_EJECUCIONNull()
            Me(Me.tableBIE_CONSULTAS.REGISTROS_ULTIMA_EJECUCIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsSEGUNDOS_ULTIMA_EJECUCIONNull() As Boolean
            Return Me.IsNull(Me.tableBIE_CONSULTAS.SEGUNDOS_ULTIMA_EJECUCIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetSEGUNDOS_ULTIMA_EJECUCIONNull()
            Me(Me.tableBIE_CONSULTAS.SEGUNDOS_ULTIMA_EJECUCIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_CATALOGO_PREACCIONNull() As Boolean
            Return Me.IsNull(Me.tableBIE_CONSULTAS.ID_CATALOGO_PREACCIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_CATALOGO_PREACCIONNull()
            Me(Me.tableBIE_CONSULTAS.ID_CATALOGO_PREACCIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_PREACCIONNull() As Boolean
            Return Me.IsNull(Me.tableBIE_CONSULTAS.ID_PREACCIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_PREACCIONNull()
            Me(Me.tableBIE_CONSULTAS.ID_PREACCIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_CATALOGO_POSTACCIONNull() As Boolean
            Return Me.IsNull(Me.tableBIE_CONSULTAS.ID_CATALOGO_POSTACCIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_CATALOGO_POSTACCIONNull()
            Me(Me.tableBIE_CONSULTAS.ID_CATALOGO_POSTACCIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_POSTACCIONNull() As Boolean
            Return Me.IsNull(Me.tableBIE_CONSULTAS.ID_POSTACCIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_POSTACCIONNull()
            Me(Me.tableBIE_CONSULTAS.ID_POSTACCIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBIE_ORDENACIONESRows() As BIE_ORDENACIONESRow()
            If (Me.Table.ChildRelations("FK_BIE_CONSULTAS_BIE_ORDENACIONES") Is Nothing) Then
                Return New BIE_ORDENACIONESRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BIE_CONSULTAS_BIE_ORDENACIONES")),BIE_ORDENACIONESRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBIE_COLUMNASRows() As BIE_COLUMNASRow()
            If (Me.Table.ChildRelations("FK_BIE_CONSULTAS_BIE_COLUMNAS") Is Nothing) Then
                Return New BIE_COLUMNASRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BIE_CONSULTAS_BIE_COLUMNAS")),BIE_COLUMNASRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBIE_FILTROSRows() As BIE_FILTROSRow()
            If (Me.Table.ChildRelations("FK_BIE_CONSULTAS_BIE_FILTROS") Is Nothing) Then
                Return New BIE_FILTROSRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BIE_CONSULTAS_BIE_FILTROS")),BIE_FILTROSRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBIE_PARAMETROSRows() As BIE_PARAMETROSRow()
            If (Me.Table.ChildRelations("BIE_CONSULTAS_BIE_PARAMETROS") Is Nothing) Then
                Return New BIE_PARAMETROSRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("BIE_CONSULTAS_BIE_PARAMETROS")),BIE_PARAMETROSRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class BIE_ORDENACIONESRow
        Inherits Global.System.Data.DataRow
        
        Private tableBIE_ORDENACIONES As BIE_ORDENACIONESDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBIE_ORDENACIONES = CType(Me.Table,BIE_ORDENACIONESDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_ORDENACION() As Integer
            Get
                Return CType(Me(Me.tableBIE_ORDENACIONES.ID_ORDENACIONColumn),Integer)
            End Get
            Set
                Me(Me.tableBIE_ORDENACIONES.ID_ORDENACIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_CONSULTA() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBIE_ORDENACIONES.ID_CONSULTAColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_CONSULTA' de la tabla 'BIE_ORDENACIONES' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBIE_ORDENACIONES.ID_CONSULTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_OBJETO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBIE_ORDENACIONES.ID_OBJETOColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_OBJETO' de la tabla 'BIE_ORDENACIONES' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBIE_ORDENACIONES.ID_OBJETOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ORDENACION() As String
            Get
                Try 
                    Return CType(Me(Me.tableBIE_ORDENACIONES.ORDENACIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ORDENACION' de la tabla 'BIE_ORDENACIONES' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBIE_ORDENACIONES.ORDENACIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BIE_CONSULTASRow() As BIE_CONSULTASRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BIE_CONSULTAS_BIE_ORDENACIONES")),BIE_CONSULTASRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BIE_CONSULTAS_BIE_ORDENACIONES"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_CONSULTANull() As Boolean
            Return Me.IsNull(Me.tableBIE_ORDENACIONES.ID_CONSULTAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_CONSULTANull()
            Me(Me.tableBIE_ORDENACIONES.ID_CONSULTAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_OBJETONull() As Boolean
            Return Me.IsNull(Me.tableBIE_ORDENACIONES.ID_OBJETOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_OBJETONull()
            Me(Me.tableBIE_ORDENACIONES.ID_OBJETOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsORDENACIONNull() As Boolean
            Return Me.IsNull(Me.tableBIE_ORDENACIONES.ORDENACIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetORDENACIONNull()
            Me(Me.tableBIE_ORDENACIONES.ORDENACIONColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class BIE_FILTROSRow
        Inherits Global.System.Data.DataRow
        
        Private tableBIE_FILTROS As BIE_FILTROSDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBIE_FILTROS = CType(Me.Table,BIE_FILTROSDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_FILTRO() As Integer
            Get
                Return CType(Me(Me.tableBIE_FILTROS.ID_FILTROColumn),Integer)
            End Get
            Set
                Me(Me.tableBIE_FILTROS.ID_FILTROColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_CONSULTA() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBIE_FILTROS.ID_CONSULTAColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_CONSULTA' de la tabla 'BIE_FILTROS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBIE_FILTROS.ID_CONSULTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NOMBRE() As String
            Get
                Try 
                    Return CType(Me(Me.tableBIE_FILTROS.NOMBREColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NOMBRE' de la tabla 'BIE_FILTROS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBIE_FILTROS.NOMBREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TIPO_UNION() As String
            Get
                Try 
                    Return CType(Me(Me.tableBIE_FILTROS.TIPO_UNIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_UNION' de la tabla 'BIE_FILTROS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBIE_FILTROS.TIPO_UNIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_PADRE() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBIE_FILTROS.ID_PADREColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_PADRE' de la tabla 'BIE_FILTROS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBIE_FILTROS.ID_PADREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property AUTONOMBRE() As String
            Get
                Try 
                    Return CType(Me(Me.tableBIE_FILTROS.AUTONOMBREColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'AUTONOMBRE' de la tabla 'BIE_FILTROS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBIE_FILTROS.AUTONOMBREColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
