Option Strict Off
Option Explicit On

Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BI_PARAMETROS_CATALOGORow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_CATALOGO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_PARAMETROS_CATALOGO.ID_CATALOGOColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_CATALOGO' de la tabla 'BI_PARAMETROS_CATALOGO' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_PARAMETROS_CATALOGO.ID_CATALOGOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_OBJETO_LOV() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_PARAMETROS_CATALOGO.ID_OBJETO_LOVColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_OBJETO_LOV' de la tabla 'BI_PARAMETROS_CATALOGO' es DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_PARAMETROS_CATALOGO.ID_OBJETO_LOVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NOMBRE() As String
            Get
                Return CType(Me(Me.tableBI_PARAMETROS_CATALOGO.NOMBREColumn),String)
            End Get
            Set
                Me(Me.tableBI_PARAMETROS_CATALOGO.NOMBREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NOMBRE2() As String
            Get
                Return CType(Me(Me.tableBI_PARAMETROS_CATALOGO.NOMBRE2Column),String)
            End Get
            Set
                Me(Me.tableBI_PARAMETROS_CATALOGO.NOMBRE2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NUM_VALORES() As Integer
            Get
                Return CType(Me(Me.tableBI_PARAMETROS_CATALOGO.NUM_VALORESColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_PARAMETROS_CATALOGO.NUM_VALORESColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MOSTRAR_LOV() As Boolean
            Get
                Return CType(Me(Me.tableBI_PARAMETROS_CATALOGO.MOSTRAR_LOVColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_PARAMETROS_CATALOGO.MOSTRAR_LOVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_CATALOGOSRow() As BI_CATALOGOSRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_CATALOGOS_BI_PARAMETROS_CATALOGO")),BI_CATALOGOSRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_CATALOGOS_BI_PARAMETROS_CATALOGO"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_CATALOGONull() As Boolean
            Return Me.IsNull(Me.tableBI_PARAMETROS_CATALOGO.ID_CATALOGOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_CATALOGONull()
            Me(Me.tableBI_PARAMETROS_CATALOGO.ID_CATALOGOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_OBJETO_LOVNull() As Boolean
            Return Me.IsNull(Me.tableBI_PARAMETROS_CATALOGO.ID_OBJETO_LOVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_OBJETO_LOVNull()
            Me(Me.tableBI_PARAMETROS_CATALOGO.ID_OBJETO_LOVColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class BI_ACCIONESRow
        Inherits Global.System.Data.DataRow
        
        Private tableBI_ACCIONES As BI_ACCIONESDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBI_ACCIONES = CType(Me.Table,BI_ACCIONESDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_ACCION() As Integer
            Get
                Return CType(Me(Me.tableBI_ACCIONES.ID_ACCIONColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_ACCIONES.ID_ACCIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_CATALOGO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_ACCIONES.ID_CATALOGOColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_CATALOGO' de la tabla 'BI_ACCIONES' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_ACCIONES.ID_CATALOGOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NOMBRE() As String
            Get
                Return CType(Me(Me.tableBI_ACCIONES.NOMBREColumn),String)
            End Get
            Set
                Me(Me.tableBI_ACCIONES.NOMBREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property POSICION() As Integer
            Get
                Return CType(Me(Me.tableBI_ACCIONES.POSICIONColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_ACCIONES.POSICIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ES_CARPETA() As Boolean
            Get
                Return CType(Me(Me.tableBI_ACCIONES.ES_CARPETAColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_ACCIONES.ES_CARPETAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CODIGO() As String
            Get
                Return CType(Me(Me.tableBI_ACCIONES.CODIGOColumn),String)
            End Get
            Set
                Me(Me.tableBI_ACCIONES.CODIGOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DESCRIPCION() As String
            Get
                Return CType(Me(Me.tableBI_ACCIONES.DESCRIPCIONColumn),String)
            End Get
            Set
                Me(Me.tableBI_ACCIONES.DESCRIPCIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DESCRIPCION_CORTA() As String
            Get
                Return CType(Me(Me.tableBI_ACCIONES.DESCRIPCION_CORTAColumn),String)
            End Get
            Set
                Me(Me.tableBI_ACCIONES.DESCRIPCION_CORTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CODIGO_DELETE() As String
            Get
                Return CType(Me(Me.tableBI_ACCIONES.CODIGO_DELETEColumn),String)
            End Get
            Set
                Me(Me.tableBI_ACCIONES.CODIGO_DELETEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CODIGO_INSERT() As String
            Get
                Return CType(Me(Me.tableBI_ACCIONES.CODIGO_INSERTColumn),String)
            End Get
            Set
                Me(Me.tableBI_ACCIONES.CODIGO_INSERTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_ACCION_PADRE() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_ACCIONES.ID_ACCION_PADREColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_ACCION_PADRE' de la tabla 'BI_ACCIONES' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_ACCIONES.ID_ACCION_PADREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_ACCIONESRowParent() As BI_ACCIONESRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_ACCIONES_BI_ACCIONES")),BI_ACCIONESRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_ACCIONES_BI_ACCIONES"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_CATALOGOSRow() As BI_CATALOGOSRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_CATALOGOS_BI_ACCIONES")),BI_CATALOGOSRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_CATALOGOS_BI_ACCIONES"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_CATALOGONull() As Boolean
            Return Me.IsNull(Me.tableBI_ACCIONES.ID_CATALOGOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_CATALOGONull()
            Me(Me.tableBI_ACCIONES.ID_CATALOGOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_ACCION_PADRENull() As Boolean
            Return Me.IsNull(Me.tableBI_ACCIONES.ID_ACCION_PADREColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_ACCION_PADRENull()
            Me(Me.tableBI_ACCIONES.ID_ACCION_PADREColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_PARAMETROSRows() As BI_PARAMETROSRow()
            If (Me.Table.ChildRelations("FK_BI_ACCIONES_BI_PARAMETROS") Is Nothing) Then
                Return New BI_PARAMETROSRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_ACCIONES_BI_PARAMETROS")),BI_PARAMETROSRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_ACCIONESRows() As BI_ACCIONESRow()
            If (Me.Table.ChildRelations("FK_BI_ACCIONES_BI_ACCIONES") Is Nothing) Then
                Return New BI_ACCIONESRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_ACCIONES_BI_ACCIONES")),BI_ACCIONESRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class BI_PARAMETROSRow
        Inherits Global.System.Data.DataRow
        
        Private tableBI_PARAMETROS As BI_PARAMETROSDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBI_PARAMETROS = CType(Me.Table,BI_PARAMETROSDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_PARAMETRO_ACCION() As Integer
            Get
                Return CType(Me(Me.tableBI_PARAMETROS.ID_PARAMETRO_ACCIONColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_PARAMETROS.ID_PARAMETRO_ACCIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_ACCION() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_PARAMETROS.ID_ACCIONColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_ACCION' de la tabla 'BI_PARAMETROS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_PARAMETROS.ID_ACCIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_OBJETO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_PARAMETROS.ID_OBJETOColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_OBJETO' de la tabla 'BI_PARAMETROS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_PARAMETROS.ID_OBJETOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NOMBRE() As String
            Get
                Return CType(Me(Me.tableBI_PARAMETROS.NOMBREColumn),String)
            End Get
            Set
                Me(Me.tableBI_PARAMETROS.NOMBREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property POSICION() As Integer
            Get
                Return CType(Me(Me.tableBI_PARAMETROS.POSICIONColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_PARAMETROS.POSICIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TIPO_DATO() As String
            Get
                Return CType(Me(Me.tableBI_PARAMETROS.TIPO_DATOColumn),String)
            End Get
            Set
                Me(Me.tableBI_PARAMETROS.TIPO_DATOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DESCRIPCION() As String
            Get
                Return CType(Me(Me.tableBI_PARAMETROS.DESCRIPCIONColumn),String)
            End Get
            Set
                Me(Me.tableBI_PARAMETROS.DESCRIPCIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_ACCIONESRow() As BI_ACCIONESRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_ACCIONES_BI_PARAMETROS")),BI_ACCIONESRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_ACCIONES_BI_PARAMETROS"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_ACCIONNull() As Boolean
            Return Me.IsNull(Me.tableBI_PARAMETROS.ID_ACCIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_ACCIONNull()
            Me(Me.tableBI_PARAMETROS.ID_ACCIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_OBJETONull() As Boolean
            Return Me.IsNull(Me.tableBI_PARAMETROS.ID_OBJETOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_OBJETONull()
            Me(Me.tableBI_PARAMETROS.ID_OBJETOColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class BI_LIBRERIASRow
        Inherits Global.System.Data.DataRow
        
        Private tableBI_LIBRERIAS As BI_LIBRERIASDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBI_LIBRERIAS = CType(Me.Table,BI_LIBRERIASDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_LIBRERIA() As Integer
            Get
                Return CType(Me(Me.tableBI_LIBRERIAS.ID_LIBRERIAColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_LIBRERIAS.ID_LIBRERIAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_CATALOGO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_LIBRERIAS.ID_CATALOGOColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_CATALOGO' de la tabla 'BI_LIBRERIAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_LIBRERIAS.ID_CATALOGOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NOMBRE() As String
            Get
                Return CType(Me(Me.tableBI_LIBRERIAS.NOMBREColumn),String)
            End Get
            Set
                Me(Me.tableBI_LIBRERIAS.NOMBREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property POSICION() As Integer
            Get
                Return CType(Me(Me.tableBI_LIBRERIAS.POSICIONColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_LIBRERIAS.POSICIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LIBRERIA() As String
            Get
                Try 
                    Return CType(Me(Me.tableBI_LIBRERIAS.LIBRERIAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'LIBRERIA' de la tabla 'BI_LIBRERIAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_LIBRERIAS.LIBRERIAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ARG1() As String
            Get
                Return CType(Me(Me.tableBI_LIBRERIAS.ARG1Column),String)
            End Get
            Set
                Me(Me.tableBI_LIBRERIAS.ARG1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ARG2() As String
            Get
                Return CType(Me(Me.tableBI_LIBRERIAS.ARG2Column),String)
            End Get
            Set
                Me(Me.tableBI_LIBRERIAS.ARG2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ARG3() As String
            Get
                Return CType(Me(Me.tableBI_LIBRERIAS.ARG3Column),String)
            End Get
            Set
                Me(Me.tableBI_LIBRERIAS.ARG3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_CATALOGOSRow() As BI_CATALOGOSRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_CATALOGOS_BI_LIBRERIAS")),BI_CATALOGOSRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_CATALOGOS_BI_LIBRERIAS"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_CATALOGONull() As Boolean
            Return Me.IsNull(Me.tableBI_LIBRERIAS.ID_CATALOGOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_CATALOGONull()
            Me(Me.tableBI_LIBRERIAS.ID_CATALOGOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsLIBRERIANull() As Boolean
            Return Me.IsNull(Me.tableBI_LIBRERIAS.LIBRERIAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetLIBRERIANull()
            Me(Me.tableBI_LIBRERIAS.LIBRERIAColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class BI_GUIDSRow
        Inherits Global.System.Data.DataRow
        
        Private tableBI_GUIDS As BI_GUIDSDataTable
        
    End Class
    
End Class
