Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BI_OBJETOSRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_FILTROS_CONSULTASRows() As BI_FILTROS_CONSULTASRow()
            If (Me.Table.ChildRelations("FK_BI_OBJETOS_BI_FILTROS_CONSULTAS") Is Nothing) Then
                Return New BI_FILTROS_CONSULTASRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_OBJETOS_BI_FILTROS_CONSULTAS")),BI_FILTROS_CONSULTASRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class BI_RELACIONESRow
        Inherits Global.System.Data.DataRow
        
        Private tableBI_RELACIONES As BI_RELACIONESDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBI_RELACIONES = CType(Me.Table,BI_RELACIONESDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_RELACION() As Integer
            Get
                Return CType(Me(Me.tableBI_RELACIONES.ID_RELACIONColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_RELACIONES.ID_RELACIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_CATALOGO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_RELACIONES.ID_CATALOGOColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_CATALOGO' de la tabla 'BI_RELACIONES' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_RELACIONES.ID_CATALOGOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_TABLA_1() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_RELACIONES.ID_TABLA_1Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_TABLA_1' de la tabla 'BI_RELACIONES' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_RELACIONES.ID_TABLA_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_TABLA_2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_RELACIONES.ID_TABLA_2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_TABLA_2' de la tabla 'BI_RELACIONES' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_RELACIONES.ID_TABLA_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NOMBRE() As String
            Get
                Return CType(Me(Me.tableBI_RELACIONES.NOMBREColumn),String)
            End Get
            Set
                Me(Me.tableBI_RELACIONES.NOMBREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CLAUSULA_WHERE() As String
            Get
                Return CType(Me(Me.tableBI_RELACIONES.CLAUSULA_WHEREColumn),String)
            End Get
            Set
                Me(Me.tableBI_RELACIONES.CLAUSULA_WHEREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property RELACION_EXTERNA_1() As Boolean
            Get
                Return CType(Me(Me.tableBI_RELACIONES.RELACION_EXTERNA_1Column),Boolean)
            End Get
            Set
                Me(Me.tableBI_RELACIONES.RELACION_EXTERNA_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property RELACION_EXTERNA_2() As Boolean
            Get
                Return CType(Me(Me.tableBI_RELACIONES.RELACION_EXTERNA_2Column),Boolean)
            End Get
            Set
                Me(Me.tableBI_RELACIONES.RELACION_EXTERNA_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property AUTO_WHERE() As Boolean
            Get
                Return CType(Me(Me.tableBI_RELACIONES.AUTO_WHEREColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_RELACIONES.AUTO_WHEREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property AUTO_NOMBRE() As Boolean
            Get
                Return CType(Me(Me.tableBI_RELACIONES.AUTO_NOMBREColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_RELACIONES.AUTO_NOMBREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property COMPROBAR1() As Boolean
            Get
                Return CType(Me(Me.tableBI_RELACIONES.COMPROBAR1Column),Boolean)
            End Get
            Set
                Me(Me.tableBI_RELACIONES.COMPROBAR1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property COMPROBAR2() As Boolean
            Get
                Return CType(Me(Me.tableBI_RELACIONES.COMPROBAR2Column),Boolean)
            End Get
            Set
                Me(Me.tableBI_RELACIONES.COMPROBAR2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property COMPROBAR3() As Boolean
            Get
                Return CType(Me(Me.tableBI_RELACIONES.COMPROBAR3Column),Boolean)
            End Get
            Set
                Me(Me.tableBI_RELACIONES.COMPROBAR3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property RESULTADO1() As Integer
            Get
                Return CType(Me(Me.tableBI_RELACIONES.RESULTADO1Column),Integer)
            End Get
            Set
                Me(Me.tableBI_RELACIONES.RESULTADO1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property RESULTADO2() As Integer
            Get
                Return CType(Me(Me.tableBI_RELACIONES.RESULTADO2Column),Integer)
            End Get
            Set
                Me(Me.tableBI_RELACIONES.RESULTADO2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property RESULTADO3() As Integer
            Get
                Return CType(Me(Me.tableBI_RELACIONES.RESULTADO3Column),Integer)
            End Get
            Set
                Me(Me.tableBI_RELACIONES.RESULTADO3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FECHA_COMPROBACION() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBI_RELACIONES.FECHA_COMPROBACIONColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_COMPROBACION' de la tabla 'BI_RELACIONES' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_RELACIONES.FECHA_COMPROBACIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_CATALOGOSRow() As BI_CATALOGOSRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_CATALOGOS_BI_RELACIONES")),BI_CATALOGOSRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_CATALOGOS_BI_RELACIONES"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_CATALOGONull() As Boolean
            Return Me.IsNull(Me.tableBI_RELACIONES.ID_CATALOGOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_CATALOGONull()
            Me(Me.tableBI_RELACIONES.ID_CATALOGOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_TABLA_1Null() As Boolean
            Return Me.IsNull(Me.tableBI_RELACIONES.ID_TABLA_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_TABLA_1Null()
            Me(Me.tableBI_RELACIONES.ID_TABLA_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_TABLA_2Null() As Boolean
            Return Me.IsNull(Me.tableBI_RELACIONES.ID_TABLA_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_TABLA_2Null()
            Me(Me.tableBI_RELACIONES.ID_TABLA_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFECHA_COMPROBACIONNull() As Boolean
            Return Me.IsNull(Me.tableBI_RELACIONES.FECHA_COMPROBACIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFECHA_COMPROBACIONNull()
            Me(Me.tableBI_RELACIONES.FECHA_COMPROBACIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_CAMPOS_EN_RELACIONESRows() As BI_CAMPOS_EN_RELACIONESRow()
            If (Me.Table.ChildRelations("FK_BI_RELACIONES_BI_CAMPOS_EN_RELACIONES") Is Nothing) Then
                Return New BI_CAMPOS_EN_RELACIONESRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_RELACIONES_BI_CAMPOS_EN_RELACIONES")),BI_CAMPOS_EN_RELACIONESRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class BI_CAMPOS_EN_RELACIONESRow
        Inherits Global.System.Data.DataRow
        
        Private tableBI_CAMPOS_EN_RELACIONES As BI_CAMPOS_EN_RELACIONESDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBI_CAMPOS_EN_RELACIONES = CType(Me.Table,BI_CAMPOS_EN_RELACIONESDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_CAMPO_EN_RELACION() As Integer
            Get
                Return CType(Me(Me.tableBI_CAMPOS_EN_RELACIONES.ID_CAMPO_EN_RELACIONColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_CAMPOS_EN_RELACIONES.ID_CAMPO_EN_RELACIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_RELACION() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_CAMPOS_EN_RELACIONES.ID_RELACIONColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_RELACION' de la tabla 'BI_CAMPOS_EN_RELACIONES' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_CAMPOS_EN_RELACIONES.ID_RELACIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_CAMPO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_CAMPOS_EN_RELACIONES.ID_CAMPOColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_CAMPO' de la tabla 'BI_CAMPOS_EN_RELACIONES' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_CAMPOS_EN_RELACIONES.ID_CAMPOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property POSICION() As Integer
            Get
                Return CType(Me(Me.tableBI_CAMPOS_EN_RELACIONES.POSICIONColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_CAMPOS_EN_RELACIONES.POSICIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_RELACIONESRow() As BI_RELACIONESRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_RELACIONES_BI_CAMPOS_EN_RELACIONES")),BI_RELACIONESRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_RELACIONES_BI_CAMPOS_EN_RELACIONES"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_RELACIONNull() As Boolean
            Return Me.IsNull(Me.tableBI_CAMPOS_EN_RELACIONES.ID_RELACIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_RELACIONNull()
            Me(Me.tableBI_CAMPOS_EN_RELACIONES.ID_RELACIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_CAMPONull() As Boolean
            Return Me.IsNull(Me.tableBI_CAMPOS_EN_RELACIONES.ID_CAMPOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_CAMPONull()
            Me(Me.tableBI_CAMPOS_EN_RELACIONES.ID_CAMPOColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class BI_TABLASRow
        Inherits Global.System.Data.DataRow
        
        Private tableBI_TABLAS As BI_TABLASDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBI_TABLAS = CType(Me.Table,BI_TABLASDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_TABLA() As Integer
            Get
                Return CType(Me(Me.tableBI_TABLAS.ID_TABLAColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_TABLAS.ID_TABLAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_CATALOGO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_TABLAS.ID_CATALOGOColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_CATALOGO' de la tabla 'BI_TABLAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_TABLAS.ID_CATALOGOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_TABLA_DETALLE() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_TABLAS.ID_TABLA_DETALLEColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_TABLA_DETALLE' de la tabla 'BI_TABLAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_TABLAS.ID_TABLA_DETALLEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_TABLA_ADICIONAL1() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_TABLAS.ID_TABLA_ADICIONAL1Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_TABLA_ADICIONAL1' de la tabla 'BI_TABLAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_TABLAS.ID_TABLA_ADICIONAL1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_TABLA_ADICIONAL2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_TABLAS.ID_TABLA_ADICIONAL2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_TABLA_ADICIONAL2' de la tabla 'BI_TABLAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_TABLAS.ID_TABLA_ADICIONAL2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_TABLA_ADICIONAL3() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_TABLAS.ID_TABLA_ADICIONAL3Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_TABLA_ADICIONAL3' de la tabla 'BI_TABLAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_TABLAS.ID_TABLA_ADICIONAL3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_CAMPO_YEAR() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_TABLAS.ID_CAMPO_YEARColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_CAMPO_YEAR' de la tabla 'BI_TABLAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_TABLAS.ID_CAMPO_YEARColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_CAMPO_QUARTER() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_TABLAS.ID_CAMPO_QUARTERColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_CAMPO_QUARTER' de la tabla 'BI_TABLAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_TABLAS.ID_CAMPO_QUARTERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_CAMPO_MONTH() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_TABLAS.ID_CAMPO_MONTHColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_CAMPO_MONTH' de la tabla 'BI_TABLAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_TABLAS.ID_CAMPO_MONTHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NOMBRE_ALIAS() As String
            Get
                Return CType(Me(Me.tableBI_TABLAS.NOMBRE_ALIASColumn),String)
            End Get
            Set
                Me(Me.tableBI_TABLAS.NOMBRE_ALIASColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BASE_DE_DATOS() As String
            Get
                Return CType(Me(Me.tableBI_TABLAS.BASE_DE_DATOSColumn),String)
            End Get
            Set
                Me(Me.tableBI_TABLAS.BASE_DE_DATOSColumn) = value
            End Set
        End Property
    End Class
    
End Class
