Option Strict Off
Option Explicit On

Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BI_JERARQUIAS_CONSULTARow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_OBJETO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_JERARQUIAS_CONSULTA.ID_OBJETOColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_OBJETO' de la tabla 'BI_JERARQUIAS_CONSULTA' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_JERARQUIAS_CONSULTA.ID_OBJETOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property POSICION() As Integer
            Get
                Return CType(Me(Me.tableBI_JERARQUIAS_CONSULTA.POSICIONColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_JERARQUIAS_CONSULTA.POSICIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_OBJETOS_CONSULTARow() As BI_OBJETOS_CONSULTARow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_OBJETOS_CONSULTA_BI_JERARQUIAS_CONSULTA")),BI_OBJETOS_CONSULTARow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_OBJETOS_CONSULTA_BI_JERARQUIAS_CONSULTA"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_OBJETO_CONSULTANull() As Boolean
            Return Me.IsNull(Me.tableBI_JERARQUIAS_CONSULTA.ID_OBJETO_CONSULTAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_OBJETO_CONSULTANull()
            Me(Me.tableBI_JERARQUIAS_CONSULTA.ID_OBJETO_CONSULTAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_OBJETONull() As Boolean
            Return Me.IsNull(Me.tableBI_JERARQUIAS_CONSULTA.ID_OBJETOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_OBJETONull()
            Me(Me.tableBI_JERARQUIAS_CONSULTA.ID_OBJETOColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class BI_FILTROS_CONSULTASRow
        Inherits Global.System.Data.DataRow
        
        Private tableBI_FILTROS_CONSULTAS As BI_FILTROS_CONSULTASDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBI_FILTROS_CONSULTAS = CType(Me.Table,BI_FILTROS_CONSULTASDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_FILTRO_CONSULTA() As Integer
            Get
                Return CType(Me(Me.tableBI_FILTROS_CONSULTAS.ID_FILTRO_CONSULTAColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_FILTROS_CONSULTAS.ID_FILTRO_CONSULTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_OBJETO_CONSULTA() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_FILTROS_CONSULTAS.ID_OBJETO_CONSULTAColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_OBJETO_CONSULTA' de la tabla 'BI_FILTROS_CONSULTAS' "& _ 
                            "es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_FILTROS_CONSULTAS.ID_OBJETO_CONSULTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_CONSULTA() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_FILTROS_CONSULTAS.ID_CONSULTAColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_CONSULTA' de la tabla 'BI_FILTROS_CONSULTAS' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_FILTROS_CONSULTAS.ID_CONSULTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_OBJETO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_FILTROS_CONSULTAS.ID_OBJETOColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_OBJETO' de la tabla 'BI_FILTROS_CONSULTAS' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_FILTROS_CONSULTAS.ID_OBJETOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_OBJETO_FILTRADO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_FILTROS_CONSULTAS.ID_OBJETO_FILTRADOColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_OBJETO_FILTRADO' de la tabla 'BI_FILTROS_CONSULTAS' e"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_FILTROS_CONSULTAS.ID_OBJETO_FILTRADOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_OBJETO_CONSULTA_FILTRADO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_FILTROS_CONSULTAS.ID_OBJETO_CONSULTA_FILTRADOColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_OBJETO_CONSULTA_FILTRADO' de la tabla 'BI_FILTROS_CON"& _ 
                            "SULTAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_FILTROS_CONSULTAS.ID_OBJETO_CONSULTA_FILTRADOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NOMBRE() As String
            Get
                Return CType(Me(Me.tableBI_FILTROS_CONSULTAS.NOMBREColumn),String)
            End Get
            Set
                Me(Me.tableBI_FILTROS_CONSULTAS.NOMBREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property POSICION() As Integer
            Get
                Return CType(Me(Me.tableBI_FILTROS_CONSULTAS.POSICIONColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_FILTROS_CONSULTAS.POSICIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TIPO_UNION() As String
            Get
                Return CType(Me(Me.tableBI_FILTROS_CONSULTAS.TIPO_UNIONColumn),String)
            End Get
            Set
                Me(Me.tableBI_FILTROS_CONSULTAS.TIPO_UNIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property AUTONOMBRE() As Boolean
            Get
                Return CType(Me(Me.tableBI_FILTROS_CONSULTAS.AUTONOMBREColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_FILTROS_CONSULTAS.AUTONOMBREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TIPO_OPERADOR() As String
            Get
                Return CType(Me(Me.tableBI_FILTROS_CONSULTAS.TIPO_OPERADORColumn),String)
            End Get
            Set
                Me(Me.tableBI_FILTROS_CONSULTAS.TIPO_OPERADORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OPERANDO_CHAR() As String
            Get
                Return CType(Me(Me.tableBI_FILTROS_CONSULTAS.OPERANDO_CHARColumn),String)
            End Get
            Set
                Me(Me.tableBI_FILTROS_CONSULTAS.OPERANDO_CHARColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ARRASTRAR_FILTRO() As Boolean
            Get
                Return CType(Me(Me.tableBI_FILTROS_CONSULTAS.ARRASTRAR_FILTROColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_FILTROS_CONSULTAS.ARRASTRAR_FILTROColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FILTRO_EXPLORACION() As Boolean
            Get
                Return CType(Me(Me.tableBI_FILTROS_CONSULTAS.FILTRO_EXPLORACIONColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_FILTROS_CONSULTAS.FILTRO_EXPLORACIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FILTRO_PARAMETRO() As Boolean
            Get
                Return CType(Me(Me.tableBI_FILTROS_CONSULTAS.FILTRO_PARAMETROColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_FILTROS_CONSULTAS.FILTRO_PARAMETROColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NOMBRE_PARAMETRO() As String
            Get
                Return CType(Me(Me.tableBI_FILTROS_CONSULTAS.NOMBRE_PARAMETROColumn),String)
            End Get
            Set
                Me(Me.tableBI_FILTROS_CONSULTAS.NOMBRE_PARAMETROColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ACTIVO() As Boolean
            Get
                Return CType(Me(Me.tableBI_FILTROS_CONSULTAS.ACTIVOColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_FILTROS_CONSULTAS.ACTIVOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MOSTRAR_LOV() As Boolean
            Get
                Return CType(Me(Me.tableBI_FILTROS_CONSULTAS.MOSTRAR_LOVColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_FILTROS_CONSULTAS.MOSTRAR_LOVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ES_CARPETA() As Boolean
            Get
                Return CType(Me(Me.tableBI_FILTROS_CONSULTAS.ES_CARPETAColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_FILTROS_CONSULTAS.ES_CARPETAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ES_FILTRO_AD_HOC() As Boolean
            Get
                Return CType(Me(Me.tableBI_FILTROS_CONSULTAS.ES_FILTRO_AD_HOCColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_FILTROS_CONSULTAS.ES_FILTRO_AD_HOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_FILTRO_CONSULTA_PADRE() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_FILTROS_CONSULTAS.ID_FILTRO_CONSULTA_PADREColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_FILTRO_CONSULTA_PADRE' de la tabla 'BI_FILTROS_CONSUL"& _ 
                            "TAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_FILTROS_CONSULTAS.ID_FILTRO_CONSULTA_PADREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_FILTROS_CONSULTASRowParent() As BI_FILTROS_CONSULTASRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_FILTROS_CONSULTAS_BI_FILTROS_CONSULTAS")),BI_FILTROS_CONSULTASRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_FILTROS_CONSULTAS_BI_FILTROS_CONSULTAS"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_OBJETOSRow() As BI_OBJETOSRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_OBJETOS_BI_FILTROS_CONSULTAS")),BI_OBJETOSRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_OBJETOS_BI_FILTROS_CONSULTAS"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_CONSULTASRow() As BI_CONSULTASRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_CONSULTAS_BI_FILTROS_CONSULTAS")),BI_CONSULTASRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_CONSULTAS_BI_FILTROS_CONSULTAS"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_OBJETOS_CONSULTARow() As BI_OBJETOS_CONSULTARow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_OBJETOS_CONSULTA_BI_FILTROS_CONSULTAS")),BI_OBJETOS_CONSULTARow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_OBJETOS_CONSULTA_BI_FILTROS_CONSULTAS"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_OBJETO_CONSULTANull() As Boolean
            Return Me.IsNull(Me.tableBI_FILTROS_CONSULTAS.ID_OBJETO_CONSULTAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_OBJETO_CONSULTANull()
            Me(Me.tableBI_FILTROS_CONSULTAS.ID_OBJETO_CONSULTAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_CONSULTANull() As Boolean
            Return Me.IsNull(Me.tableBI_FILTROS_CONSULTAS.ID_CONSULTAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_CONSULTANull()
            Me(Me.tableBI_FILTROS_CONSULTAS.ID_CONSULTAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_OBJETONull() As Boolean
            Return Me.IsNull(Me.tableBI_FILTROS_CONSULTAS.ID_OBJETOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_OBJETONull()
            Me(Me.tableBI_FILTROS_CONSULTAS.ID_OBJETOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_OBJETO_FILTRADONull() As Boolean
            Return Me.IsNull(Me.tableBI_FILTROS_CONSULTAS.ID_OBJETO_FILTRADOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_OBJETO_FILTRADONull()
            Me(Me.tableBI_FILTROS_CONSULTAS.ID_OBJETO_FILTRADOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_OBJETO_CONSULTA_FILTRADONull() As Boolean
            Return Me.IsNull(Me.tableBI_FILTROS_CONSULTAS.ID_OBJETO_CONSULTA_FILTRADOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_OBJETO_CONSULTA_FILTRADONull()
            Me(Me.tableBI_FILTROS_CONSULTAS.ID_OBJETO_CONSULTA_FILTRADOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_FILTRO_CONSULTA_PADRENull() As Boolean
            Return Me.IsNull(Me.tableBI_FILTROS_CONSULTAS.ID_FILTRO_CONSULTA_PADREColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_FILTRO_CONSULTA_PADRENull()
            Me(Me.tableBI_FILTROS_CONSULTAS.ID_FILTRO_CONSULTA_PADREColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_FILTROS_CONSULTASRows() As BI_FILTROS_CONSULTASRow()
            If (Me.Table.ChildRelations("FK_BI_FILTROS_CONSULTAS_BI_FILTROS_CONSULTAS") Is Nothing) Then
                Return New BI_FILTROS_CONSULTASRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_FILTROS_CONSULTAS_BI_FILTROS_CONSULTAS")),BI_FILTROS_CONSULTASRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class BI_ORDENACIONES_CONSULTARow
        Inherits Global.System.Data.DataRow
        
        Private tableBI_ORDENACIONES_CONSULTA As BI_ORDENACIONES_CONSULTADataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBI_ORDENACIONES_CONSULTA = CType(Me.Table,BI_ORDENACIONES_CONSULTADataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_ORDENACION_CONSULTA() As Integer
            Get
                Return CType(Me(Me.tableBI_ORDENACIONES_CONSULTA.ID_ORDENACION_CONSULTAColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_ORDENACIONES_CONSULTA.ID_ORDENACION_CONSULTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_CONSULTA() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_ORDENACIONES_CONSULTA.ID_CONSULTAColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_CONSULTA' de la tabla 'BI_ORDENACIONES_CONSULTA' es "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_ORDENACIONES_CONSULTA.ID_CONSULTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_OBJETO_CONSULTA() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_ORDENACIONES_CONSULTA.ID_OBJETO_CONSULTAColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_OBJETO_CONSULTA' de la tabla 'BI_ORDENACIONES_CONSUL"& _ 
                            "TA' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_ORDENACIONES_CONSULTA.ID_OBJETO_CONSULTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NOMBRE() As String
            Get
                Return CType(Me(Me.tableBI_ORDENACIONES_CONSULTA.NOMBREColumn),String)
            End Get
            Set
                Me(Me.tableBI_ORDENACIONES_CONSULTA.NOMBREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property POSICION() As Integer
            Get
                Return CType(Me(Me.tableBI_ORDENACIONES_CONSULTA.POSICIONColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_ORDENACIONES_CONSULTA.POSICIONColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
