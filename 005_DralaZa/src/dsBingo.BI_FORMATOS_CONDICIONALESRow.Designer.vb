Option Strict Off
Option Explicit On

Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BI_OBJETOS_CONSULTARow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property AUTONOMBRE() As Boolean
            Get
                Return CType(Me(Me.tableBI_OBJETOS_CONSULTA.AUTONOMBREColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_OBJETOS_CONSULTA.AUTONOMBREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property AUTODESCRIPCION() As Boolean
            Get
                Return CType(Me(Me.tableBI_OBJETOS_CONSULTA.AUTODESCRIPCIONColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_OBJETOS_CONSULTA.AUTODESCRIPCIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DESCRIPCION() As String
            Get
                Return CType(Me(Me.tableBI_OBJETOS_CONSULTA.DESCRIPCIONColumn),String)
            End Get
            Set
                Me(Me.tableBI_OBJETOS_CONSULTA.DESCRIPCIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FILTRAR_OBJETO() As Boolean
            Get
                Return CType(Me(Me.tableBI_OBJETOS_CONSULTA.FILTRAR_OBJETOColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_OBJETOS_CONSULTA.FILTRAR_OBJETOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PIVOTAR() As Boolean
            Get
                Return CType(Me(Me.tableBI_OBJETOS_CONSULTA.PIVOTARColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_OBJETOS_CONSULTA.PIVOTARColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TRATAR_COMO_DIMENSION() As Boolean
            Get
                Return CType(Me(Me.tableBI_OBJETOS_CONSULTA.TRATAR_COMO_DIMENSIONColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_OBJETOS_CONSULTA.TRATAR_COMO_DIMENSIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ES_DATAINPUT() As Boolean
            Get
                Return CType(Me(Me.tableBI_OBJETOS_CONSULTA.ES_DATAINPUTColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_OBJETOS_CONSULTA.ES_DATAINPUTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TIPO_DATAINPUT() As String
            Get
                Return CType(Me(Me.tableBI_OBJETOS_CONSULTA.TIPO_DATAINPUTColumn),String)
            End Get
            Set
                Me(Me.tableBI_OBJETOS_CONSULTA.TIPO_DATAINPUTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LOV_DATAINPUT() As String
            Get
                Return CType(Me(Me.tableBI_OBJETOS_CONSULTA.LOV_DATAINPUTColumn),String)
            End Get
            Set
                Me(Me.tableBI_OBJETOS_CONSULTA.LOV_DATAINPUTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property VISIBLE_MAXIMIZADO() As Boolean
            Get
                Return CType(Me(Me.tableBI_OBJETOS_CONSULTA.VISIBLE_MAXIMIZADOColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_OBJETOS_CONSULTA.VISIBLE_MAXIMIZADOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_CONSULTASRow() As BI_CONSULTASRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_CONSULTAS_BI_OBJETOS_CONSULTA")),BI_CONSULTASRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_CONSULTAS_BI_OBJETOS_CONSULTA"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_CONSULTANull() As Boolean
            Return Me.IsNull(Me.tableBI_OBJETOS_CONSULTA.ID_CONSULTAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_CONSULTANull()
            Me(Me.tableBI_OBJETOS_CONSULTA.ID_CONSULTAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_CONSULTA_ASOCIADANull() As Boolean
            Return Me.IsNull(Me.tableBI_OBJETOS_CONSULTA.ID_CONSULTA_ASOCIADAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_CONSULTA_ASOCIADANull()
            Me(Me.tableBI_OBJETOS_CONSULTA.ID_CONSULTA_ASOCIADAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_OBJETO_CONSULTA_ASOCIADANull() As Boolean
            Return Me.IsNull(Me.tableBI_OBJETOS_CONSULTA.ID_OBJETO_CONSULTA_ASOCIADAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_OBJETO_CONSULTA_ASOCIADANull()
            Me(Me.tableBI_OBJETOS_CONSULTA.ID_OBJETO_CONSULTA_ASOCIADAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_OBJETONull() As Boolean
            Return Me.IsNull(Me.tableBI_OBJETOS_CONSULTA.ID_OBJETOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_OBJETONull()
            Me(Me.tableBI_OBJETOS_CONSULTA.ID_OBJETOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_FILTROS_CONSULTASRows() As BI_FILTROS_CONSULTASRow()
            If (Me.Table.ChildRelations("FK_BI_OBJETOS_CONSULTA_BI_FILTROS_CONSULTAS") Is Nothing) Then
                Return New BI_FILTROS_CONSULTASRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_OBJETOS_CONSULTA_BI_FILTROS_CONSULTAS")),BI_FILTROS_CONSULTASRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_JERARQUIAS_CONSULTARows() As BI_JERARQUIAS_CONSULTARow()
            If (Me.Table.ChildRelations("FK_BI_OBJETOS_CONSULTA_BI_JERARQUIAS_CONSULTA") Is Nothing) Then
                Return New BI_JERARQUIAS_CONSULTARow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_OBJETOS_CONSULTA_BI_JERARQUIAS_CONSULTA")),BI_JERARQUIAS_CONSULTARow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_FORMATOS_CONDICIONALESRows() As BI_FORMATOS_CONDICIONALESRow()
            If (Me.Table.ChildRelations("FK_BI_OBJETOS_CONSULTA_BI_FORMATOS_CONDICIONALES") Is Nothing) Then
                Return New BI_FORMATOS_CONDICIONALESRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_OBJETOS_CONSULTA_BI_FORMATOS_CONDICIONALES")),BI_FORMATOS_CONDICIONALESRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class BI_FORMATOS_CONDICIONALESRow
        Inherits Global.System.Data.DataRow
        
        Private tableBI_FORMATOS_CONDICIONALES As BI_FORMATOS_CONDICIONALESDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBI_FORMATOS_CONDICIONALES = CType(Me.Table,BI_FORMATOS_CONDICIONALESDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_FORMATO_CONDICIONAL() As Integer
            Get
                Return CType(Me(Me.tableBI_FORMATOS_CONDICIONALES.ID_FORMATO_CONDICIONALColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_FORMATOS_CONDICIONALES.ID_FORMATO_CONDICIONALColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_OBJETO_CONSULTA() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_FORMATOS_CONDICIONALES.ID_OBJETO_CONSULTAColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_OBJETO_CONSULTA' de la tabla 'BI_FORMATOS_CONDICIONALES"& _ 
                            "' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_FORMATOS_CONDICIONALES.ID_OBJETO_CONSULTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_INDICADOR() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_FORMATOS_CONDICIONALES.ID_INDICADORColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_INDICADOR' de la tabla 'BI_FORMATOS_CONDICIONALES' es "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_FORMATOS_CONDICIONALES.ID_INDICADORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NOMBRE() As String
            Get
                Return CType(Me(Me.tableBI_FORMATOS_CONDICIONALES.NOMBREColumn),String)
            End Get
            Set
                Me(Me.tableBI_FORMATOS_CONDICIONALES.NOMBREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property POSICION() As Integer
            Get
                Return CType(Me(Me.tableBI_FORMATOS_CONDICIONALES.POSICIONColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_FORMATOS_CONDICIONALES.POSICIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FORMULA() As String
            Get
                Return CType(Me(Me.tableBI_FORMATOS_CONDICIONALES.FORMULAColumn),String)
            End Get
            Set
                Me(Me.tableBI_FORMATOS_CONDICIONALES.FORMULAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property COLOR_FONDO() As Integer
            Get
                Return CType(Me(Me.tableBI_FORMATOS_CONDICIONALES.COLOR_FONDOColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_FORMATOS_CONDICIONALES.COLOR_FONDOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property COLOR_LETRA() As Integer
            Get
                Return CType(Me(Me.tableBI_FORMATOS_CONDICIONALES.COLOR_LETRAColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_FORMATOS_CONDICIONALES.COLOR_LETRAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property COLOR_MIN() As Integer
            Get
                Return CType(Me(Me.tableBI_FORMATOS_CONDICIONALES.COLOR_MINColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_FORMATOS_CONDICIONALES.COLOR_MINColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property COLOR_MEDIO() As Integer
            Get
                Return CType(Me(Me.tableBI_FORMATOS_CONDICIONALES.COLOR_MEDIOColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_FORMATOS_CONDICIONALES.COLOR_MEDIOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property COLOR_MAX() As Integer
            Get
                Return CType(Me(Me.tableBI_FORMATOS_CONDICIONALES.COLOR_MAXColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_FORMATOS_CONDICIONALES.COLOR_MAXColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TIPO_FORMATO() As String
            Get
                Return CType(Me(Me.tableBI_FORMATOS_CONDICIONALES.TIPO_FORMATOColumn),String)
            End Get
            Set
                Me(Me.tableBI_FORMATOS_CONDICIONALES.TIPO_FORMATOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TIPO_ESCALA() As String
            Get
                Return CType(Me(Me.tableBI_FORMATOS_CONDICIONALES.TIPO_ESCALAColumn),String)
            End Get
            Set
                Me(Me.tableBI_FORMATOS_CONDICIONALES.TIPO_ESCALAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TIPO_TOPBOTTOM() As String
            Get
                Return CType(Me(Me.tableBI_FORMATOS_CONDICIONALES.TIPO_TOPBOTTOMColumn),String)
            End Get
            Set
                Me(Me.tableBI_FORMATOS_CONDICIONALES.TIPO_TOPBOTTOMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SUBTIPO_TOPBOTTOM() As String
            Get
                Return CType(Me(Me.tableBI_FORMATOS_CONDICIONALES.SUBTIPO_TOPBOTTOMColumn),String)
            End Get
            Set
                Me(Me.tableBI_FORMATOS_CONDICIONALES.SUBTIPO_TOPBOTTOMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TIPO_INTERVALO() As String
            Get
                Return CType(Me(Me.tableBI_FORMATOS_CONDICIONALES.TIPO_INTERVALOColumn),String)
            End Get
            Set
                Me(Me.tableBI_FORMATOS_CONDICIONALES.TIPO_INTERVALOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property INTERVALO_MIN() As String
            Get
                Return CType(Me(Me.tableBI_FORMATOS_CONDICIONALES.INTERVALO_MINColumn),String)
            End Get
            Set
                Me(Me.tableBI_FORMATOS_CONDICIONALES.INTERVALO_MINColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property INTERVALO_MAX() As String
            Get
                Return CType(Me(Me.tableBI_FORMATOS_CONDICIONALES.INTERVALO_MAXColumn),String)
            End Get
            Set
                Me(Me.tableBI_FORMATOS_CONDICIONALES.INTERVALO_MAXColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property VALOR_TOPBOTTOM() As Single
            Get
                Return CType(Me(Me.tableBI_FORMATOS_CONDICIONALES.VALOR_TOPBOTTOMColumn),Single)
            End Get
            Set
                Me(Me.tableBI_FORMATOS_CONDICIONALES.VALOR_TOPBOTTOMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property VALOR_MIN() As Single
            Get
                Return CType(Me(Me.tableBI_FORMATOS_CONDICIONALES.VALOR_MINColumn),Single)
            End Get
            Set
                Me(Me.tableBI_FORMATOS_CONDICIONALES.VALOR_MINColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property VALOR_MEDIO() As Single
            Get
                Return CType(Me(Me.tableBI_FORMATOS_CONDICIONALES.VALOR_MEDIOColumn),Single)
            End Get
            Set
                Me(Me.tableBI_FORMATOS_CONDICIONALES.VALOR_MEDIOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property VALOR_MAX() As Single
            Get
                Return CType(Me(Me.tableBI_FORMATOS_CONDICIONALES.VALOR_MAXColumn),Single)
            End Get
            Set
                Me(Me.tableBI_FORMATOS_CONDICIONALES.VALOR_MAXColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property COLOREAR_ABAJO() As Boolean
            Get
                Return CType(Me(Me.tableBI_FORMATOS_CONDICIONALES.COLOREAR_ABAJOColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_FORMATOS_CONDICIONALES.COLOREAR_ABAJOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property COLOREAR_ARRIBA() As Boolean
            Get
                Return CType(Me(Me.tableBI_FORMATOS_CONDICIONALES.COLOREAR_ARRIBAColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_FORMATOS_CONDICIONALES.COLOREAR_ARRIBAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_OBJETOS_CONSULTARow() As BI_OBJETOS_CONSULTARow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_OBJETOS_CONSULTA_BI_FORMATOS_CONDICIONALES")),BI_OBJETOS_CONSULTARow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_OBJETOS_CONSULTA_BI_FORMATOS_CONDICIONALES"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_OBJETO_CONSULTANull() As Boolean
            Return Me.IsNull(Me.tableBI_FORMATOS_CONDICIONALES.ID_OBJETO_CONSULTAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_OBJETO_CONSULTANull()
            Me(Me.tableBI_FORMATOS_CONDICIONALES.ID_OBJETO_CONSULTAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_INDICADORNull() As Boolean
            Return Me.IsNull(Me.tableBI_FORMATOS_CONDICIONALES.ID_INDICADORColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_INDICADORNull()
            Me(Me.tableBI_FORMATOS_CONDICIONALES.ID_INDICADORColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class BI_JERARQUIAS_CONSULTARow
        Inherits Global.System.Data.DataRow
        
        Private tableBI_JERARQUIAS_CONSULTA As BI_JERARQUIAS_CONSULTADataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBI_JERARQUIAS_CONSULTA = CType(Me.Table,BI_JERARQUIAS_CONSULTADataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_JERARQUIA_CONSULTA() As Integer
            Get
                Return CType(Me(Me.tableBI_JERARQUIAS_CONSULTA.ID_JERARQUIA_CONSULTAColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_JERARQUIAS_CONSULTA.ID_JERARQUIA_CONSULTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_OBJETO_CONSULTA() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_JERARQUIAS_CONSULTA.ID_OBJETO_CONSULTAColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_OBJETO_CONSULTA' de la tabla 'BI_JERARQUIAS_CONSULTA' es"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_JERARQUIAS_CONSULTA.ID_OBJETO_CONSULTAColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
