Option Strict Off
Option Explicit On

Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BI_PANELESRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_PANEL_ACTUALIZARNull() As Boolean
            Return Me.IsNull(Me.tableBI_PANELES.ID_PANEL_ACTUALIZARColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_PANEL_ACTUALIZARNull()
            Me(Me.tableBI_PANELES.ID_PANEL_ACTUALIZARColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFECHA_CREACIONNull() As Boolean
            Return Me.IsNull(Me.tableBI_PANELES.FECHA_CREACIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFECHA_CREACIONNull()
            Me(Me.tableBI_PANELES.FECHA_CREACIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFECHA_MODIFICACIONNull() As Boolean
            Return Me.IsNull(Me.tableBI_PANELES.FECHA_MODIFICACIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFECHA_MODIFICACIONNull()
            Me(Me.tableBI_PANELES.FECHA_MODIFICACIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsPANEL_BLOQUEADONull() As Boolean
            Return Me.IsNull(Me.tableBI_PANELES.PANEL_BLOQUEADOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetPANEL_BLOQUEADONull()
            Me(Me.tableBI_PANELES.PANEL_BLOQUEADOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_PANEL_PADRENull() As Boolean
            Return Me.IsNull(Me.tableBI_PANELES.ID_PANEL_PADREColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_PANEL_PADRENull()
            Me(Me.tableBI_PANELES.ID_PANEL_PADREColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_ACCIONES_PANELRows() As BI_ACCIONES_PANELRow()
            If (Me.Table.ChildRelations("FK_BI_PANELES_BI_ACCIONES_PANEL") Is Nothing) Then
                Return New BI_ACCIONES_PANELRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_PANELES_BI_ACCIONES_PANEL")),BI_ACCIONES_PANELRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_SERIESRows() As BI_SERIESRow()
            If (Me.Table.ChildRelations("FK_BI_PANELES_BI_SERIES") Is Nothing) Then
                Return New BI_SERIESRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_PANELES_BI_SERIES")),BI_SERIESRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_CONSULTASRows() As BI_CONSULTASRow()
            If (Me.Table.ChildRelations("FK_BI_PANELES_BI_CONSULTAS") Is Nothing) Then
                Return New BI_CONSULTASRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_PANELES_BI_CONSULTAS")),BI_CONSULTASRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_PANELESRows() As BI_PANELESRow()
            If (Me.Table.ChildRelations("FK_BI_PANELES_BI_PANELES") Is Nothing) Then
                Return New BI_PANELESRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_PANELES_BI_PANELES")),BI_PANELESRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_PROPIEDADESRows() As BI_PROPIEDADESRow()
            If (Me.Table.ChildRelations("FK_BI_PANELES_BI_PROPIEDADES") Is Nothing) Then
                Return New BI_PROPIEDADESRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_PANELES_BI_PROPIEDADES")),BI_PROPIEDADESRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class BI_CONSULTASRow
        Inherits Global.System.Data.DataRow
        
        Private tableBI_CONSULTAS As BI_CONSULTASDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBI_CONSULTAS = CType(Me.Table,BI_CONSULTASDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_CONSULTA() As Integer
            Get
                Return CType(Me(Me.tableBI_CONSULTAS.ID_CONSULTAColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_CONSULTAS.ID_CONSULTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_PANEL() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_CONSULTAS.ID_PANELColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_PANEL' de la tabla 'BI_CONSULTAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_CONSULTAS.ID_PANELColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NOMBRE() As String
            Get
                Return CType(Me(Me.tableBI_CONSULTAS.NOMBREColumn),String)
            End Get
            Set
                Me(Me.tableBI_CONSULTAS.NOMBREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property POSICION() As Integer
            Get
                Return CType(Me(Me.tableBI_CONSULTAS.POSICIONColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_CONSULTAS.POSICIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DESCRIPCION() As String
            Get
                Return CType(Me(Me.tableBI_CONSULTAS.DESCRIPCIONColumn),String)
            End Get
            Set
                Me(Me.tableBI_CONSULTAS.DESCRIPCIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property AUTONOMBRE() As Boolean
            Get
                Return CType(Me(Me.tableBI_CONSULTAS.AUTONOMBREColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_CONSULTAS.AUTONOMBREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FILTRO_POSTCONSULTA() As String
            Get
                Return CType(Me(Me.tableBI_CONSULTAS.FILTRO_POSTCONSULTAColumn),String)
            End Get
            Set
                Me(Me.tableBI_CONSULTAS.FILTRO_POSTCONSULTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TIENE_FILTRO_POSTCONSULTA() As Boolean
            Get
                Return CType(Me(Me.tableBI_CONSULTAS.TIENE_FILTRO_POSTCONSULTAColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_CONSULTAS.TIENE_FILTRO_POSTCONSULTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MOSTRAR_TODOS() As Boolean
            Get
                Return CType(Me(Me.tableBI_CONSULTAS.MOSTRAR_TODOSColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_CONSULTAS.MOSTRAR_TODOSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_PANELESRow() As BI_PANELESRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_PANELES_BI_CONSULTAS")),BI_PANELESRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_PANELES_BI_CONSULTAS"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_PANELNull() As Boolean
            Return Me.IsNull(Me.tableBI_CONSULTAS.ID_PANELColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_PANELNull()
            Me(Me.tableBI_CONSULTAS.ID_PANELColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_ORDENACIONES_CONSULTARows() As BI_ORDENACIONES_CONSULTARow()
            If (Me.Table.ChildRelations("FK_BI_CONSULTAS_BI_ORDENACIONES_CONSULTA") Is Nothing) Then
                Return New BI_ORDENACIONES_CONSULTARow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_CONSULTAS_BI_ORDENACIONES_CONSULTA")),BI_ORDENACIONES_CONSULTARow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_FILTROS_CONSULTASRows() As BI_FILTROS_CONSULTASRow()
            If (Me.Table.ChildRelations("FK_BI_CONSULTAS_BI_FILTROS_CONSULTAS") Is Nothing) Then
                Return New BI_FILTROS_CONSULTASRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_CONSULTAS_BI_FILTROS_CONSULTAS")),BI_FILTROS_CONSULTASRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_OBJETOS_CONSULTARows() As BI_OBJETOS_CONSULTARow()
            If (Me.Table.ChildRelations("FK_BI_CONSULTAS_BI_OBJETOS_CONSULTA") Is Nothing) Then
                Return New BI_OBJETOS_CONSULTARow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_CONSULTAS_BI_OBJETOS_CONSULTA")),BI_OBJETOS_CONSULTARow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class BI_OBJETOS_CONSULTARow
        Inherits Global.System.Data.DataRow
        
        Private tableBI_OBJETOS_CONSULTA As BI_OBJETOS_CONSULTADataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBI_OBJETOS_CONSULTA = CType(Me.Table,BI_OBJETOS_CONSULTADataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_OBJETO_CONSULTA() As Integer
            Get
                Return CType(Me(Me.tableBI_OBJETOS_CONSULTA.ID_OBJETO_CONSULTAColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_OBJETOS_CONSULTA.ID_OBJETO_CONSULTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_CONSULTA() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_OBJETOS_CONSULTA.ID_CONSULTAColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_CONSULTA' de la tabla 'BI_OBJETOS_CONSULTA' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_OBJETOS_CONSULTA.ID_CONSULTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_CONSULTA_ASOCIADA() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_OBJETOS_CONSULTA.ID_CONSULTA_ASOCIADAColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_CONSULTA_ASOCIADA' de la tabla 'BI_OBJETOS_CONSULTA' es"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_OBJETOS_CONSULTA.ID_CONSULTA_ASOCIADAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_OBJETO_CONSULTA_ASOCIADA() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_OBJETOS_CONSULTA.ID_OBJETO_CONSULTA_ASOCIADAColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_OBJETO_CONSULTA_ASOCIADA' de la tabla 'BI_OBJETOS_CONSULTA"& _ 
                            "' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_OBJETOS_CONSULTA.ID_OBJETO_CONSULTA_ASOCIADAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_OBJETO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_OBJETOS_CONSULTA.ID_OBJETOColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_OBJETO' de la tabla 'BI_OBJETOS_CONSULTA' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_OBJETOS_CONSULTA.ID_OBJETOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NOMBRE() As String
            Get
                Return CType(Me(Me.tableBI_OBJETOS_CONSULTA.NOMBREColumn),String)
            End Get
            Set
                Me(Me.tableBI_OBJETOS_CONSULTA.NOMBREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property POSICION() As Integer
            Get
                Return CType(Me(Me.tableBI_OBJETOS_CONSULTA.POSICIONColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_OBJETOS_CONSULTA.POSICIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ES_FORMULA() As Boolean
            Get
                Return CType(Me(Me.tableBI_OBJETOS_CONSULTA.ES_FORMULAColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_OBJETOS_CONSULTA.ES_FORMULAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FORMULA() As String
            Get
                Return CType(Me(Me.tableBI_OBJETOS_CONSULTA.FORMULAColumn),String)
            End Get
            Set
                Me(Me.tableBI_OBJETOS_CONSULTA.FORMULAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ANCHO_COLUMNA() As Integer
            Get
                Return CType(Me(Me.tableBI_OBJETOS_CONSULTA.ANCHO_COLUMNAColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_OBJETOS_CONSULTA.ANCHO_COLUMNAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property VISIBLE() As Boolean
            Get
                Return CType(Me(Me.tableBI_OBJETOS_CONSULTA.VISIBLEColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_OBJETOS_CONSULTA.VISIBLEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property AUTO_FORMAT() As Boolean
            Get
                Return CType(Me(Me.tableBI_OBJETOS_CONSULTA.AUTO_FORMATColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_OBJETOS_CONSULTA.AUTO_FORMATColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property COLOR_FONDO() As Integer
            Get
                Return CType(Me(Me.tableBI_OBJETOS_CONSULTA.COLOR_FONDOColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_OBJETOS_CONSULTA.COLOR_FONDOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property COLOR_LETRA() As Integer
            Get
                Return CType(Me(Me.tableBI_OBJETOS_CONSULTA.COLOR_LETRAColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_OBJETOS_CONSULTA.COLOR_LETRAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FORMATO() As String
            Get
                Return CType(Me(Me.tableBI_OBJETOS_CONSULTA.FORMATOColumn),String)
            End Get
            Set
                Me(Me.tableBI_OBJETOS_CONSULTA.FORMATOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TEXTO_VALOR_NULO() As String
            Get
                Return CType(Me(Me.tableBI_OBJETOS_CONSULTA.TEXTO_VALOR_NULOColumn),String)
            End Get
            Set
                Me(Me.tableBI_OBJETOS_CONSULTA.TEXTO_VALOR_NULOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property COLOR_FONDO_SELECCION() As Integer
            Get
                Return CType(Me(Me.tableBI_OBJETOS_CONSULTA.COLOR_FONDO_SELECCIONColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_OBJETOS_CONSULTA.COLOR_FONDO_SELECCIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property COLOR_LETRA_SELECCION() As Integer
            Get
                Return CType(Me(Me.tableBI_OBJETOS_CONSULTA.COLOR_LETRA_SELECCIONColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_OBJETOS_CONSULTA.COLOR_LETRA_SELECCIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property AJUSTAR_TEXTO() As String
            Get
                Return CType(Me(Me.tableBI_OBJETOS_CONSULTA.AJUSTAR_TEXTOColumn),String)
            End Get
            Set
                Me(Me.tableBI_OBJETOS_CONSULTA.AJUSTAR_TEXTOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FUENTE() As String
            Get
                Return CType(Me(Me.tableBI_OBJETOS_CONSULTA.FUENTEColumn),String)
            End Get
            Set
                Me(Me.tableBI_OBJETOS_CONSULTA.FUENTEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ESTILO_FUENTE() As String
            Get
                Return CType(Me(Me.tableBI_OBJETOS_CONSULTA.ESTILO_FUENTEColumn),String)
            End Get
            Set
                Me(Me.tableBI_OBJETOS_CONSULTA.ESTILO_FUENTEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TAMANYO_FUENTE() As Integer
            Get
                Return CType(Me(Me.tableBI_OBJETOS_CONSULTA.TAMANYO_FUENTEColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_OBJETOS_CONSULTA.TAMANYO_FUENTEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ALINEACION() As String
            Get
                Return CType(Me(Me.tableBI_OBJETOS_CONSULTA.ALINEACIONColumn),String)
            End Get
            Set
                Me(Me.tableBI_OBJETOS_CONSULTA.ALINEACIONColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
