Option Strict Off
Option Explicit On

Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BI_TABLAS_EN_HOJASRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_HOJANull()
            Me(Me.tableBI_TABLAS_EN_HOJAS.ID_HOJAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_TABLANull() As Boolean
            Return Me.IsNull(Me.tableBI_TABLAS_EN_HOJAS.ID_TABLAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_TABLANull()
            Me(Me.tableBI_TABLAS_EN_HOJAS.ID_TABLAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFECHA_CREACIONNull() As Boolean
            Return Me.IsNull(Me.tableBI_TABLAS_EN_HOJAS.FECHA_CREACIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFECHA_CREACIONNull()
            Me(Me.tableBI_TABLAS_EN_HOJAS.FECHA_CREACIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFECHA_MODIFICACIONNull() As Boolean
            Return Me.IsNull(Me.tableBI_TABLAS_EN_HOJAS.FECHA_MODIFICACIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFECHA_MODIFICACIONNull()
            Me(Me.tableBI_TABLAS_EN_HOJAS.FECHA_MODIFICACIONColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class BI_OBJETOSRow
        Inherits Global.System.Data.DataRow
        
        Private tableBI_OBJETOS As BI_OBJETOSDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBI_OBJETOS = CType(Me.Table,BI_OBJETOSDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_OBJETO() As Integer
            Get
                Return CType(Me(Me.tableBI_OBJETOS.ID_OBJETOColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_OBJETOS.ID_OBJETOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_CATALOGO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_OBJETOS.ID_CATALOGOColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_CATALOGO' de la tabla 'BI_OBJETOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_OBJETOS.ID_CATALOGOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_CAMPO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_OBJETOS.ID_CAMPOColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_CAMPO' de la tabla 'BI_OBJETOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_OBJETOS.ID_CAMPOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_OBJETO_ORIGEN() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_OBJETOS.ID_OBJETO_ORIGENColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_OBJETO_ORIGEN' de la tabla 'BI_OBJETOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_OBJETOS.ID_OBJETO_ORIGENColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_OBJETO_ORDER_BY() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_OBJETOS.ID_OBJETO_ORDER_BYColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_OBJETO_ORDER_BY' de la tabla 'BI_OBJETOS' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_OBJETOS.ID_OBJETO_ORDER_BYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_OBJETO_PK() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_OBJETOS.ID_OBJETO_PKColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_OBJETO_PK' de la tabla 'BI_OBJETOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_OBJETOS.ID_OBJETO_PKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_TABLA_ADICIONAL() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_OBJETOS.ID_TABLA_ADICIONALColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_TABLA_ADICIONAL' de la tabla 'BI_OBJETOS' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_OBJETOS.ID_TABLA_ADICIONALColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NOMBRE() As String
            Get
                Return CType(Me(Me.tableBI_OBJETOS.NOMBREColumn),String)
            End Get
            Set
                Me(Me.tableBI_OBJETOS.NOMBREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property POSICION() As Integer
            Get
                Return CType(Me(Me.tableBI_OBJETOS.POSICIONColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_OBJETOS.POSICIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TIPO_OBJETO() As String
            Get
                Return CType(Me(Me.tableBI_OBJETOS.TIPO_OBJETOColumn),String)
            End Get
            Set
                Me(Me.tableBI_OBJETOS.TIPO_OBJETOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property AUTOSELECT() As Boolean
            Get
                Return CType(Me(Me.tableBI_OBJETOS.AUTOSELECTColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_OBJETOS.AUTOSELECTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CLAUSULA_SELECT() As String
            Get
                Return CType(Me(Me.tableBI_OBJETOS.CLAUSULA_SELECTColumn),String)
            End Get
            Set
                Me(Me.tableBI_OBJETOS.CLAUSULA_SELECTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CLAUSULA_WHERE() As String
            Get
                Return CType(Me(Me.tableBI_OBJETOS.CLAUSULA_WHEREColumn),String)
            End Get
            Set
                Me(Me.tableBI_OBJETOS.CLAUSULA_WHEREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DESCRIPCION() As String
            Get
                Return CType(Me(Me.tableBI_OBJETOS.DESCRIPCIONColumn),String)
            End Get
            Set
                Me(Me.tableBI_OBJETOS.DESCRIPCIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TIPO_DATO() As String
            Get
                Return CType(Me(Me.tableBI_OBJETOS.TIPO_DATOColumn),String)
            End Get
            Set
                Me(Me.tableBI_OBJETOS.TIPO_DATOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property AUTO_TIPO_DATO_DB() As Boolean
            Get
                Return CType(Me(Me.tableBI_OBJETOS.AUTO_TIPO_DATO_DBColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_OBJETOS.AUTO_TIPO_DATO_DBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TIPO_DATO_DB() As String
            Get
                Return CType(Me(Me.tableBI_OBJETOS.TIPO_DATO_DBColumn),String)
            End Get
            Set
                Me(Me.tableBI_OBJETOS.TIPO_DATO_DBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LONGITUD_DATO() As Integer
            Get
                Return CType(Me(Me.tableBI_OBJETOS.LONGITUD_DATOColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_OBJETOS.LONGITUD_DATOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PRECISION_DATO() As Integer
            Get
                Return CType(Me(Me.tableBI_OBJETOS.PRECISION_DATOColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_OBJETOS.PRECISION_DATOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MANTENER_LOV() As Boolean
            Get
                Return CType(Me(Me.tableBI_OBJETOS.MANTENER_LOVColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_OBJETOS.MANTENER_LOVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property RECURSO_ICONO() As Integer
            Get
                Return CType(Me(Me.tableBI_OBJETOS.RECURSO_ICONOColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_OBJETOS.RECURSO_ICONOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NOMBRE_ETL() As String
            Get
                Return CType(Me(Me.tableBI_OBJETOS.NOMBRE_ETLColumn),String)
            End Get
            Set
                Me(Me.tableBI_OBJETOS.NOMBRE_ETLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NOMBRE_CORTO() As String
            Get
                Return CType(Me(Me.tableBI_OBJETOS.NOMBRE_CORTOColumn),String)
            End Get
            Set
                Me(Me.tableBI_OBJETOS.NOMBRE_CORTOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property AUTO_NOMBRE_CORTO() As Boolean
            Get
                Return CType(Me(Me.tableBI_OBJETOS.AUTO_NOMBRE_CORTOColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_OBJETOS.AUTO_NOMBRE_CORTOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property AUTO_NOMBRE_ETL() As Boolean
            Get
                Return CType(Me(Me.tableBI_OBJETOS.AUTO_NOMBRE_ETLColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_OBJETOS.AUTO_NOMBRE_ETLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FORMATO() As String
            Get
                Return CType(Me(Me.tableBI_OBJETOS.FORMATOColumn),String)
            End Get
            Set
                Me(Me.tableBI_OBJETOS.FORMATOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TIPO_DIMENSION_TIEMPO() As String
            Get
                Return CType(Me(Me.tableBI_OBJETOS.TIPO_DIMENSION_TIEMPOColumn),String)
            End Get
            Set
                Me(Me.tableBI_OBJETOS.TIPO_DIMENSION_TIEMPOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ACTUALIZAR_LOV_CADA_VEZ() As Boolean
            Get
                Return CType(Me(Me.tableBI_OBJETOS.ACTUALIZAR_LOV_CADA_VEZColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_OBJETOS.ACTUALIZAR_LOV_CADA_VEZColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ES_DIMENSION_GEOGRAFICA() As Boolean
            Get
                Return CType(Me(Me.tableBI_OBJETOS.ES_DIMENSION_GEOGRAFICAColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_OBJETOS.ES_DIMENSION_GEOGRAFICAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CLAUSULA_DIM_GEOGRAFICA() As String
            Get
                Return CType(Me(Me.tableBI_OBJETOS.CLAUSULA_DIM_GEOGRAFICAColumn),String)
            End Get
            Set
                Me(Me.tableBI_OBJETOS.CLAUSULA_DIM_GEOGRAFICAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OCULTADO() As Boolean
            Get
                Return CType(Me(Me.tableBI_OBJETOS.OCULTADOColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_OBJETOS.OCULTADOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FILTRAR_OBJETO() As Boolean
            Get
                Return CType(Me(Me.tableBI_OBJETOS.FILTRAR_OBJETOColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_OBJETOS.FILTRAR_OBJETOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_OBJETO_PADRE() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_OBJETOS.ID_OBJETO_PADREColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_OBJETO_PADRE' de la tabla 'BI_OBJETOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_OBJETOS.ID_OBJETO_PADREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_OBJETOSRowParent() As BI_OBJETOSRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_OBJETOS_BI_OBJETOS")),BI_OBJETOSRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_OBJETOS_BI_OBJETOS"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_CATALOGOSRow() As BI_CATALOGOSRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_CATALOGOS_BI_OBJETOS")),BI_CATALOGOSRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_CATALOGOS_BI_OBJETOS"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_CATALOGONull() As Boolean
            Return Me.IsNull(Me.tableBI_OBJETOS.ID_CATALOGOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_CATALOGONull()
            Me(Me.tableBI_OBJETOS.ID_CATALOGOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_CAMPONull() As Boolean
            Return Me.IsNull(Me.tableBI_OBJETOS.ID_CAMPOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_CAMPONull()
            Me(Me.tableBI_OBJETOS.ID_CAMPOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_OBJETO_ORIGENNull() As Boolean
            Return Me.IsNull(Me.tableBI_OBJETOS.ID_OBJETO_ORIGENColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_OBJETO_ORIGENNull()
            Me(Me.tableBI_OBJETOS.ID_OBJETO_ORIGENColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_OBJETO_ORDER_BYNull() As Boolean
            Return Me.IsNull(Me.tableBI_OBJETOS.ID_OBJETO_ORDER_BYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_OBJETO_ORDER_BYNull()
            Me(Me.tableBI_OBJETOS.ID_OBJETO_ORDER_BYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_OBJETO_PKNull() As Boolean
            Return Me.IsNull(Me.tableBI_OBJETOS.ID_OBJETO_PKColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_OBJETO_PKNull()
            Me(Me.tableBI_OBJETOS.ID_OBJETO_PKColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_TABLA_ADICIONALNull() As Boolean
            Return Me.IsNull(Me.tableBI_OBJETOS.ID_TABLA_ADICIONALColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_TABLA_ADICIONALNull()
            Me(Me.tableBI_OBJETOS.ID_TABLA_ADICIONALColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_OBJETO_PADRENull() As Boolean
            Return Me.IsNull(Me.tableBI_OBJETOS.ID_OBJETO_PADREColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_OBJETO_PADRENull()
            Me(Me.tableBI_OBJETOS.ID_OBJETO_PADREColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_OBJETOSRows() As BI_OBJETOSRow()
            If (Me.Table.ChildRelations("FK_BI_OBJETOS_BI_OBJETOS") Is Nothing) Then
                Return New BI_OBJETOSRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_OBJETOS_BI_OBJETOS")),BI_OBJETOSRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_PERMISOSRows() As BI_PERMISOSRow()
            If (Me.Table.ChildRelations("FK_BI_OBJETOS_BI_PERMISOS") Is Nothing) Then
                Return New BI_PERMISOSRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_OBJETOS_BI_PERMISOS")),BI_PERMISOSRow())
            End If
        End Function
    End Class
    
End Class
