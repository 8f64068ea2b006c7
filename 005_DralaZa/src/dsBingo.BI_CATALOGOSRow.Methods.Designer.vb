Option Strict Off
Option Explicit On

Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BI_CATALOGOSRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FILTRO_TABLAS() As String
            Get
                Return CType(Me(Me.tableBI_CATALOGOS.FILTRO_TABLASColumn),String)
            End Get
            Set
                Me(Me.tableBI_CATALOGOS.FILTRO_TABLASColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FILTRO_DATABASES() As String
            Get
                Return CType(Me(Me.tableBI_CATALOGOS.FILTRO_DATABASESColumn),String)
            End Get
            Set
                Me(Me.tableBI_CATALOGOS.FILTRO_DATABASESColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_REPOSITORIOSRow() As BI_REPOSITORIOSRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_REPOSITORIOS_BI_CATALOGOS")),BI_REPOSITORIOSRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_REPOSITORIOS_BI_CATALOGOS"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_APLICACIONESRow() As BI_APLICACIONESRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_APLICACIONES_BI_CATALOGOS")),BI_APLICACIONESRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_APLICACIONES_BI_CATALOGOS"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_APLICACIONNull() As Boolean
            Return Me.IsNull(Me.tableBI_CATALOGOS.ID_APLICACIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_APLICACIONNull()
            Me(Me.tableBI_CATALOGOS.ID_APLICACIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_REPOSITORIONull() As Boolean
            Return Me.IsNull(Me.tableBI_CATALOGOS.ID_REPOSITORIOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_REPOSITORIONull()
            Me(Me.tableBI_CATALOGOS.ID_REPOSITORIOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_CATALOGO_ORIGENNull() As Boolean
            Return Me.IsNull(Me.tableBI_CATALOGOS.ID_CATALOGO_ORIGENColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_CATALOGO_ORIGENNull()
            Me(Me.tableBI_CATALOGOS.ID_CATALOGO_ORIGENColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_SERVIDORNull() As Boolean
            Return Me.IsNull(Me.tableBI_CATALOGOS.ID_SERVIDORColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_SERVIDORNull()
            Me(Me.tableBI_CATALOGOS.ID_SERVIDORColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_PROPIETARIONull() As Boolean
            Return Me.IsNull(Me.tableBI_CATALOGOS.ID_PROPIETARIOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_PROPIETARIONull()
            Me(Me.tableBI_CATALOGOS.ID_PROPIETARIOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFECHA_CREACIONNull() As Boolean
            Return Me.IsNull(Me.tableBI_CATALOGOS.FECHA_CREACIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFECHA_CREACIONNull()
            Me(Me.tableBI_CATALOGOS.FECHA_CREACIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFECHA_ACTUALIZACIONNull() As Boolean
            Return Me.IsNull(Me.tableBI_CATALOGOS.FECHA_ACTUALIZACIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFECHA_ACTUALIZACIONNull()
            Me(Me.tableBI_CATALOGOS.FECHA_ACTUALIZACIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsCUBONull() As Boolean
            Return Me.IsNull(Me.tableBI_CATALOGOS.CUBOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetCUBONull()
            Me(Me.tableBI_CATALOGOS.CUBOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_LIBRERIASRows() As BI_LIBRERIASRow()
            If (Me.Table.ChildRelations("FK_BI_CATALOGOS_BI_LIBRERIAS") Is Nothing) Then
                Return New BI_LIBRERIASRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_CATALOGOS_BI_LIBRERIAS")),BI_LIBRERIASRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_ACCIONESRows() As BI_ACCIONESRow()
            If (Me.Table.ChildRelations("FK_BI_CATALOGOS_BI_ACCIONES") Is Nothing) Then
                Return New BI_ACCIONESRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_CATALOGOS_BI_ACCIONES")),BI_ACCIONESRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_PARAMETROS_CATALOGORows() As BI_PARAMETROS_CATALOGORow()
            If (Me.Table.ChildRelations("FK_BI_CATALOGOS_BI_PARAMETROS_CATALOGO") Is Nothing) Then
                Return New BI_PARAMETROS_CATALOGORow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_CATALOGOS_BI_PARAMETROS_CATALOGO")),BI_PARAMETROS_CATALOGORow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_TABLASRows() As BI_TABLASRow()
            If (Me.Table.ChildRelations("FK_BI_CATALOGOS_BI_TABLAS") Is Nothing) Then
                Return New BI_TABLASRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_CATALOGOS_BI_TABLAS")),BI_TABLASRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_RELACIONESRows() As BI_RELACIONESRow()
            If (Me.Table.ChildRelations("FK_BI_CATALOGOS_BI_RELACIONES") Is Nothing) Then
                Return New BI_RELACIONESRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_CATALOGOS_BI_RELACIONES")),BI_RELACIONESRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_OBJETOSRows() As BI_OBJETOSRow()
            If (Me.Table.ChildRelations("FK_BI_CATALOGOS_BI_OBJETOS") Is Nothing) Then
                Return New BI_OBJETOSRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_CATALOGOS_BI_OBJETOS")),BI_OBJETOSRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_HOJASRows() As BI_HOJASRow()
            If (Me.Table.ChildRelations("FK_BI_CATALOGOS_BI_HOJAS") Is Nothing) Then
                Return New BI_HOJASRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_CATALOGOS_BI_HOJAS")),BI_HOJASRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_PERMISOSRows() As BI_PERMISOSRow()
            If (Me.Table.ChildRelations("FK_BI_CATALOGOS_BI_PERMISOS") Is Nothing) Then
                Return New BI_PERMISOSRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_CATALOGOS_BI_PERMISOS")),BI_PERMISOSRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class BI_HOJASRow
        Inherits Global.System.Data.DataRow
        
        Private tableBI_HOJAS As BI_HOJASDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBI_HOJAS = CType(Me.Table,BI_HOJASDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_HOJA() As Integer
            Get
                Return CType(Me(Me.tableBI_HOJAS.ID_HOJAColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_HOJAS.ID_HOJAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_CATALOGO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_HOJAS.ID_CATALOGOColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_CATALOGO' de la tabla 'BI_HOJAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_HOJAS.ID_CATALOGOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NOMBRE() As String
            Get
                Return CType(Me(Me.tableBI_HOJAS.NOMBREColumn),String)
            End Get
            Set
                Me(Me.tableBI_HOJAS.NOMBREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property POSICION() As Integer
            Get
                Return CType(Me(Me.tableBI_HOJAS.POSICIONColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_HOJAS.POSICIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DESCRIPCION() As String
            Get
                Return CType(Me(Me.tableBI_HOJAS.DESCRIPCIONColumn),String)
            End Get
            Set
                Me(Me.tableBI_HOJAS.DESCRIPCIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TAMANYO_FUENTE() As Single
            Get
                Return CType(Me(Me.tableBI_HOJAS.TAMANYO_FUENTEColumn),Single)
            End Get
            Set
                Me(Me.tableBI_HOJAS.TAMANYO_FUENTEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MOSTRAR_ICONOS() As Boolean
            Get
                Return CType(Me(Me.tableBI_HOJAS.MOSTRAR_ICONOSColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_HOJAS.MOSTRAR_ICONOSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MOSTRAR_NREG() As Boolean
            Get
                Return CType(Me(Me.tableBI_HOJAS.MOSTRAR_NREGColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_HOJAS.MOSTRAR_NREGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property COLOREAR_RELACIONES() As Boolean
            Get
                Return CType(Me(Me.tableBI_HOJAS.COLOREAR_RELACIONESColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_HOJAS.COLOREAR_RELACIONESColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_CATALOGOSRow() As BI_CATALOGOSRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_CATALOGOS_BI_HOJAS")),BI_CATALOGOSRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_CATALOGOS_BI_HOJAS"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_CATALOGONull() As Boolean
            Return Me.IsNull(Me.tableBI_HOJAS.ID_CATALOGOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_CATALOGONull()
            Me(Me.tableBI_HOJAS.ID_CATALOGOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_TABLAS_EN_HOJASRows() As BI_TABLAS_EN_HOJASRow()
            If (Me.Table.ChildRelations("FK_BI_HOJAS_BI_TABLAS_EN_HOJAS") Is Nothing) Then
                Return New BI_TABLAS_EN_HOJASRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_HOJAS_BI_TABLAS_EN_HOJAS")),BI_TABLAS_EN_HOJASRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class BI_TABLAS_EN_HOJASRow
        Inherits Global.System.Data.DataRow
        
        Private tableBI_TABLAS_EN_HOJAS As BI_TABLAS_EN_HOJASDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBI_TABLAS_EN_HOJAS = CType(Me.Table,BI_TABLAS_EN_HOJASDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_TABLA_EN_HOJA() As Integer
            Get
                Return CType(Me(Me.tableBI_TABLAS_EN_HOJAS.ID_TABLA_EN_HOJAColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_TABLAS_EN_HOJAS.ID_TABLA_EN_HOJAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_HOJA() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_TABLAS_EN_HOJAS.ID_HOJAColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_HOJA' de la tabla 'BI_TABLAS_EN_HOJAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_TABLAS_EN_HOJAS.ID_HOJAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_TABLA() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_TABLAS_EN_HOJAS.ID_TABLAColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_TABLA' de la tabla 'BI_TABLAS_EN_HOJAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_TABLAS_EN_HOJAS.ID_TABLAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property X() As Integer
            Get
                Return CType(Me(Me.tableBI_TABLAS_EN_HOJAS.XColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_TABLAS_EN_HOJAS.XColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Y() As Integer
            Get
                Return CType(Me(Me.tableBI_TABLAS_EN_HOJAS.YColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_TABLAS_EN_HOJAS.YColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TIPO_PRESENTACION_TABLA() As String
            Get
                Return CType(Me(Me.tableBI_TABLAS_EN_HOJAS.TIPO_PRESENTACION_TABLAColumn),String)
            End Get
            Set
                Me(Me.tableBI_TABLAS_EN_HOJAS.TIPO_PRESENTACION_TABLAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FECHA_CREACION() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBI_TABLAS_EN_HOJAS.FECHA_CREACIONColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_CREACION' de la tabla 'BI_TABLAS_EN_HOJAS' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_TABLAS_EN_HOJAS.FECHA_CREACIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FECHA_MODIFICACION() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBI_TABLAS_EN_HOJAS.FECHA_MODIFICACIONColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_MODIFICACION' de la tabla 'BI_TABLAS_EN_HOJAS' es DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_TABLAS_EN_HOJAS.FECHA_MODIFICACIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DESCRIPCION() As String
            Get
                Return CType(Me(Me.tableBI_TABLAS_EN_HOJAS.DESCRIPCIONColumn),String)
            End Get
            Set
                Me(Me.tableBI_TABLAS_EN_HOJAS.DESCRIPCIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ANCHO() As Integer
            Get
                Return CType(Me(Me.tableBI_TABLAS_EN_HOJAS.ANCHOColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_TABLAS_EN_HOJAS.ANCHOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ALTO() As Integer
            Get
                Return CType(Me(Me.tableBI_TABLAS_EN_HOJAS.ALTOColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_TABLAS_EN_HOJAS.ALTOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OCULTAR_CAMPOS() As Boolean
            Get
                Return CType(Me(Me.tableBI_TABLAS_EN_HOJAS.OCULTAR_CAMPOSColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_TABLAS_EN_HOJAS.OCULTAR_CAMPOSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_HOJASRow() As BI_HOJASRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_HOJAS_BI_TABLAS_EN_HOJAS")),BI_HOJASRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_HOJAS_BI_TABLAS_EN_HOJAS"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_HOJANull() As Boolean
            Return Me.IsNull(Me.tableBI_TABLAS_EN_HOJAS.ID_HOJAColumn)
        End Function
        
    End Class
    
End Class
