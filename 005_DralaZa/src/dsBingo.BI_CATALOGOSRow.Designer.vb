Option Strict Off
Option Explicit On

Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BI_PERMISOSRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_USUARIO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_PERMISOS.ID_USUARIOColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_USUARIO' de la tabla 'BI_PERMISOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_PERMISOS.ID_USUARIOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property POSICION() As Integer
            Get
                Return CType(Me(Me.tableBI_PERMISOS.POSICIONColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_PERMISOS.POSICIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property COMENTARIO() As String
            Get
                Return CType(Me(Me.tableBI_PERMISOS.COMENTARIOColumn),String)
            End Get
            Set
                Me(Me.tableBI_PERMISOS.COMENTARIOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PERFIL_PREDETERMINADO() As String
            Get
                Return CType(Me(Me.tableBI_PERMISOS.PERFIL_PREDETERMINADOColumn),String)
            End Get
            Set
                Me(Me.tableBI_PERMISOS.PERFIL_PREDETERMINADOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_CATALOGOSRow() As BI_CATALOGOSRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_CATALOGOS_BI_PERMISOS")),BI_CATALOGOSRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_CATALOGOS_BI_PERMISOS"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_OBJETOSRow() As BI_OBJETOSRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_OBJETOS_BI_PERMISOS")),BI_OBJETOSRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_OBJETOS_BI_PERMISOS"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_APLICACIONESRow() As BI_APLICACIONESRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_APLICACIONES_BI_PERMISOS")),BI_APLICACIONESRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_APLICACIONES_BI_PERMISOS"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_INFORMESRow() As BI_INFORMESRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_INFORMES_BI_PERMISOS")),BI_INFORMESRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_INFORMES_BI_PERMISOS"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_INFORMENull() As Boolean
            Return Me.IsNull(Me.tableBI_PERMISOS.ID_INFORMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_INFORMENull()
            Me(Me.tableBI_PERMISOS.ID_INFORMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_APLICACIONNull() As Boolean
            Return Me.IsNull(Me.tableBI_PERMISOS.ID_APLICACIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_APLICACIONNull()
            Me(Me.tableBI_PERMISOS.ID_APLICACIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_OBJETONull() As Boolean
            Return Me.IsNull(Me.tableBI_PERMISOS.ID_OBJETOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_OBJETONull()
            Me(Me.tableBI_PERMISOS.ID_OBJETOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_CATALOGONull() As Boolean
            Return Me.IsNull(Me.tableBI_PERMISOS.ID_CATALOGOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_CATALOGONull()
            Me(Me.tableBI_PERMISOS.ID_CATALOGOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_USUARIONull() As Boolean
            Return Me.IsNull(Me.tableBI_PERMISOS.ID_USUARIOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_USUARIONull()
            Me(Me.tableBI_PERMISOS.ID_USUARIOColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class BI_COMPLEMENTOSRow
        Inherits Global.System.Data.DataRow
        
        Private tableBI_COMPLEMENTOS As BI_COMPLEMENTOSDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBI_COMPLEMENTOS = CType(Me.Table,BI_COMPLEMENTOSDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_COMPLEMENTO() As Integer
            Get
                Return CType(Me(Me.tableBI_COMPLEMENTOS.ID_COMPLEMENTOColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_COMPLEMENTOS.ID_COMPLEMENTOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_APLICACION() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_COMPLEMENTOS.ID_APLICACIONColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_APLICACION' de la tabla 'BI_COMPLEMENTOS' es DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableBI_COMPLEMENTOS.ID_APLICACIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_CATALOGO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_COMPLEMENTOS.ID_CATALOGOColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_CATALOGO' de la tabla 'BI_COMPLEMENTOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_COMPLEMENTOS.ID_CATALOGOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_LIBRERIA() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_COMPLEMENTOS.ID_LIBRERIAColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_LIBRERIA' de la tabla 'BI_COMPLEMENTOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_COMPLEMENTOS.ID_LIBRERIAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NOMBRE() As String
            Get
                Return CType(Me(Me.tableBI_COMPLEMENTOS.NOMBREColumn),String)
            End Get
            Set
                Me(Me.tableBI_COMPLEMENTOS.NOMBREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property POSICION() As Integer
            Get
                Return CType(Me(Me.tableBI_COMPLEMENTOS.POSICIONColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_COMPLEMENTOS.POSICIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ICONO() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tableBI_COMPLEMENTOS.ICONOColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ICONO' de la tabla 'BI_COMPLEMENTOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_COMPLEMENTOS.ICONOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property METODO() As String
            Get
                Return CType(Me(Me.tableBI_COMPLEMENTOS.METODOColumn),String)
            End Get
            Set
                Me(Me.tableBI_COMPLEMENTOS.METODOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_APLICACIONESRow() As BI_APLICACIONESRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_APLICACIONES_BI_COMPLEMENTOS")),BI_APLICACIONESRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_APLICACIONES_BI_COMPLEMENTOS"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_APLICACIONNull() As Boolean
            Return Me.IsNull(Me.tableBI_COMPLEMENTOS.ID_APLICACIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_APLICACIONNull()
            Me(Me.tableBI_COMPLEMENTOS.ID_APLICACIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_CATALOGONull() As Boolean
            Return Me.IsNull(Me.tableBI_COMPLEMENTOS.ID_CATALOGOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_CATALOGONull()
            Me(Me.tableBI_COMPLEMENTOS.ID_CATALOGOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_LIBRERIANull() As Boolean
            Return Me.IsNull(Me.tableBI_COMPLEMENTOS.ID_LIBRERIAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_LIBRERIANull()
            Me(Me.tableBI_COMPLEMENTOS.ID_LIBRERIAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsICONONull() As Boolean
            Return Me.IsNull(Me.tableBI_COMPLEMENTOS.ICONOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetICONONull()
            Me(Me.tableBI_COMPLEMENTOS.ICONOColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class BI_CATALOGOSRow
        Inherits Global.System.Data.DataRow
        
        Private tableBI_CATALOGOS As BI_CATALOGOSDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBI_CATALOGOS = CType(Me.Table,BI_CATALOGOSDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_CATALOGO() As Integer
            Get
                Return CType(Me(Me.tableBI_CATALOGOS.ID_CATALOGOColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_CATALOGOS.ID_CATALOGOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_APLICACION() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_CATALOGOS.ID_APLICACIONColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_APLICACION' de la tabla 'BI_CATALOGOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_CATALOGOS.ID_APLICACIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_REPOSITORIO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_CATALOGOS.ID_REPOSITORIOColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_REPOSITORIO' de la tabla 'BI_CATALOGOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_CATALOGOS.ID_REPOSITORIOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_CATALOGO_ORIGEN() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_CATALOGOS.ID_CATALOGO_ORIGENColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_CATALOGO_ORIGEN' de la tabla 'BI_CATALOGOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_CATALOGOS.ID_CATALOGO_ORIGENColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_SERVIDOR() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_CATALOGOS.ID_SERVIDORColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_SERVIDOR' de la tabla 'BI_CATALOGOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_CATALOGOS.ID_SERVIDORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_PROPIETARIO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_CATALOGOS.ID_PROPIETARIOColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_PROPIETARIO' de la tabla 'BI_CATALOGOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_CATALOGOS.ID_PROPIETARIOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NOMBRE() As String
            Get
                Return CType(Me(Me.tableBI_CATALOGOS.NOMBREColumn),String)
            End Get
            Set
                Me(Me.tableBI_CATALOGOS.NOMBREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property POSICION() As Integer
            Get
                Return CType(Me(Me.tableBI_CATALOGOS.POSICIONColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_CATALOGOS.POSICIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DESCRIPCION() As String
            Get
                Return CType(Me(Me.tableBI_CATALOGOS.DESCRIPCIONColumn),String)
            End Get
            Set
                Me(Me.tableBI_CATALOGOS.DESCRIPCIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FECHA_CREACION() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBI_CATALOGOS.FECHA_CREACIONColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_CREACION' de la tabla 'BI_CATALOGOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_CATALOGOS.FECHA_CREACIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FECHA_ACTUALIZACION() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBI_CATALOGOS.FECHA_ACTUALIZACIONColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_ACTUALIZACION' de la tabla 'BI_CATALOGOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_CATALOGOS.FECHA_ACTUALIZACIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SEGURO() As Boolean
            Get
                Return CType(Me(Me.tableBI_CATALOGOS.SEGUROColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_CATALOGOS.SEGUROColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ES_CUBO() As Boolean
            Get
                Return CType(Me(Me.tableBI_CATALOGOS.ES_CUBOColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_CATALOGOS.ES_CUBOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TIMEOUT() As Integer
            Get
                Return CType(Me(Me.tableBI_CATALOGOS.TIMEOUTColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_CATALOGOS.TIMEOUTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MAX_NUM_REGISTROS() As Integer
            Get
                Return CType(Me(Me.tableBI_CATALOGOS.MAX_NUM_REGISTROSColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_CATALOGOS.MAX_NUM_REGISTROSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CUBO() As String
            Get
                Try 
                    Return CType(Me(Me.tableBI_CATALOGOS.CUBOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CUBO' de la tabla 'BI_CATALOGOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_CATALOGOS.CUBOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property UBICACION_CUBO() As String
            Get
                Return CType(Me(Me.tableBI_CATALOGOS.UBICACION_CUBOColumn),String)
            End Get
            Set
                Me(Me.tableBI_CATALOGOS.UBICACION_CUBOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MOSTRAR_EDITOR_BIQL() As Boolean
            Get
                Return CType(Me(Me.tableBI_CATALOGOS.MOSTRAR_EDITOR_BIQLColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_CATALOGOS.MOSTRAR_EDITOR_BIQLColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
