Option Strict Off
Option Explicit On

Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BI_PLANIFICACIONESRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFECHANull() As Boolean
            Return Me.IsNull(Me.tableBI_PLANIFICACIONES.FECHAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFECHANull()
            Me(Me.tableBI_PLANIFICACIONES.FECHAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsHORANull() As Boolean
            Return Me.IsNull(Me.tableBI_PLANIFICACIONES.HORAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetHORANull()
            Me(Me.tableBI_PLANIFICACIONES.HORAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFECHA_INICIO_ULTIMA_ACTUALIZACIONNull() As Boolean
            Return Me.IsNull(Me.tableBI_PLANIFICACIONES.FECHA_INICIO_ULTIMA_ACTUALIZACIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFECHA_INICIO_ULTIMA_ACTUALIZACIONNull()
            Me(Me.tableBI_PLANIFICACIONES.FECHA_INICIO_ULTIMA_ACTUALIZACIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFECHA_FIN_ULTIMA_ACTUALIZACIONNull() As Boolean
            Return Me.IsNull(Me.tableBI_PLANIFICACIONES.FECHA_FIN_ULTIMA_ACTUALIZACIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFECHA_FIN_ULTIMA_ACTUALIZACIONNull()
            Me(Me.tableBI_PLANIFICACIONES.FECHA_FIN_ULTIMA_ACTUALIZACIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFECHA_PROXIMA_ACTUALIZACIONNull() As Boolean
            Return Me.IsNull(Me.tableBI_PLANIFICACIONES.FECHA_PROXIMA_ACTUALIZACIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFECHA_PROXIMA_ACTUALIZACIONNull()
            Me(Me.tableBI_PLANIFICACIONES.FECHA_PROXIMA_ACTUALIZACIONColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class BI_TECNOLOGIASRow
        Inherits Global.System.Data.DataRow
        
        Private tableBI_TECNOLOGIAS As BI_TECNOLOGIASDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBI_TECNOLOGIAS = CType(Me.Table,BI_TECNOLOGIASDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_TECNOLOGIA() As Integer
            Get
                Return CType(Me(Me.tableBI_TECNOLOGIAS.ID_TECNOLOGIAColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_TECNOLOGIAS.ID_TECNOLOGIAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_REPOSITORIO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_TECNOLOGIAS.ID_REPOSITORIOColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_REPOSITORIO' de la tabla 'BI_TECNOLOGIAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_TECNOLOGIAS.ID_REPOSITORIOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NOMBRE() As String
            Get
                Return CType(Me(Me.tableBI_TECNOLOGIAS.NOMBREColumn),String)
            End Get
            Set
                Me(Me.tableBI_TECNOLOGIAS.NOMBREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CONNECTION_STRING() As String
            Get
                Return CType(Me(Me.tableBI_TECNOLOGIAS.CONNECTION_STRINGColumn),String)
            End Get
            Set
                Me(Me.tableBI_TECNOLOGIAS.CONNECTION_STRINGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OBTENER_CAMPOS_DE_SISTEMA() As Boolean
            Get
                Return CType(Me(Me.tableBI_TECNOLOGIAS.OBTENER_CAMPOS_DE_SISTEMAColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_TECNOLOGIAS.OBTENER_CAMPOS_DE_SISTEMAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TIPO_PROVEEDOR() As String
            Get
                Return CType(Me(Me.tableBI_TECNOLOGIAS.TIPO_PROVEEDORColumn),String)
            End Get
            Set
                Me(Me.tableBI_TECNOLOGIAS.TIPO_PROVEEDORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ANSI_92() As Boolean
            Get
                Return CType(Me(Me.tableBI_TECNOLOGIAS.ANSI_92Column),Boolean)
            End Get
            Set
                Me(Me.tableBI_TECNOLOGIAS.ANSI_92Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FORMATO_FECHA() As String
            Get
                Return CType(Me(Me.tableBI_TECNOLOGIAS.FORMATO_FECHAColumn),String)
            End Get
            Set
                Me(Me.tableBI_TECNOLOGIAS.FORMATO_FECHAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BASE_DATOS_ES_ARCHIVO() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableBI_TECNOLOGIAS.BASE_DATOS_ES_ARCHIVOColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'BASE_DATOS_ES_ARCHIVO' de la tabla 'BI_TECNOLOGIAS' es DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_TECNOLOGIAS.BASE_DATOS_ES_ARCHIVOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ADMITE_WITH() As Boolean
            Get
                Return CType(Me(Me.tableBI_TECNOLOGIAS.ADMITE_WITHColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_TECNOLOGIAS.ADMITE_WITHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_REPOSITORIOSRow() As BI_REPOSITORIOSRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_REPOSITORIOS_BI_TECNOLOGIAS")),BI_REPOSITORIOSRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_REPOSITORIOS_BI_TECNOLOGIAS"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_REPOSITORIONull() As Boolean
            Return Me.IsNull(Me.tableBI_TECNOLOGIAS.ID_REPOSITORIOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_REPOSITORIONull()
            Me(Me.tableBI_TECNOLOGIAS.ID_REPOSITORIOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsBASE_DATOS_ES_ARCHIVONull() As Boolean
            Return Me.IsNull(Me.tableBI_TECNOLOGIAS.BASE_DATOS_ES_ARCHIVOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetBASE_DATOS_ES_ARCHIVONull()
            Me(Me.tableBI_TECNOLOGIAS.BASE_DATOS_ES_ARCHIVOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_TIPOS_DATORows() As BI_TIPOS_DATORow()
            If (Me.Table.ChildRelations("FK_BI_TECNOLOGIAS_BI_TIPOS_DATO") Is Nothing) Then
                Return New BI_TIPOS_DATORow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_TECNOLOGIAS_BI_TIPOS_DATO")),BI_TIPOS_DATORow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_SERVIDORESRows() As BI_SERVIDORESRow()
            If (Me.Table.ChildRelations("FK_BI_TECNOLOGIAS_BI_SERVIDORES") Is Nothing) Then
                Return New BI_SERVIDORESRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_TECNOLOGIAS_BI_SERVIDORES")),BI_SERVIDORESRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class BI_SERVIDORESRow
        Inherits Global.System.Data.DataRow
        
        Private tableBI_SERVIDORES As BI_SERVIDORESDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBI_SERVIDORES = CType(Me.Table,BI_SERVIDORESDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_SERVIDOR() As Integer
            Get
                Return CType(Me(Me.tableBI_SERVIDORES.ID_SERVIDORColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_SERVIDORES.ID_SERVIDORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_TECNOLOGIA() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_SERVIDORES.ID_TECNOLOGIAColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_TECNOLOGIA' de la tabla 'BI_SERVIDORES' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_SERVIDORES.ID_TECNOLOGIAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NOMBRE() As String
            Get
                Return CType(Me(Me.tableBI_SERVIDORES.NOMBREColumn),String)
            End Get
            Set
                Me(Me.tableBI_SERVIDORES.NOMBREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SERVIDOR() As String
            Get
                Return CType(Me(Me.tableBI_SERVIDORES.SERVIDORColumn),String)
            End Get
            Set
                Me(Me.tableBI_SERVIDORES.SERVIDORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TIPO_AUTENTIFICACION() As String
            Get
                Return CType(Me(Me.tableBI_SERVIDORES.TIPO_AUTENTIFICACIONColumn),String)
            End Get
            Set
                Me(Me.tableBI_SERVIDORES.TIPO_AUTENTIFICACIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property USUARIO() As String
            Get
                Return CType(Me(Me.tableBI_SERVIDORES.USUARIOColumn),String)
            End Get
            Set
                Me(Me.tableBI_SERVIDORES.USUARIOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PASSWORD() As String
            Get
                Return CType(Me(Me.tableBI_SERVIDORES.PASSWORDColumn),String)
            End Get
            Set
                Me(Me.tableBI_SERVIDORES.PASSWORDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BASE_DE_DATOS() As String
            Get
                Return CType(Me(Me.tableBI_SERVIDORES.BASE_DE_DATOSColumn),String)
            End Get
            Set
                Me(Me.tableBI_SERVIDORES.BASE_DE_DATOSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DESCRIPCION() As String
            Get
                Return CType(Me(Me.tableBI_SERVIDORES.DESCRIPCIONColumn),String)
            End Get
            Set
                Me(Me.tableBI_SERVIDORES.DESCRIPCIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CONNECTION_STRING() As String
            Get
                Return CType(Me(Me.tableBI_SERVIDORES.CONNECTION_STRINGColumn),String)
            End Get
            Set
                Me(Me.tableBI_SERVIDORES.CONNECTION_STRINGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FECHA_CREACION() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBI_SERVIDORES.FECHA_CREACIONColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_CREACION' de la tabla 'BI_SERVIDORES' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_SERVIDORES.FECHA_CREACIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FECHA_MODIFICACION() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBI_SERVIDORES.FECHA_MODIFICACIONColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_MODIFICACION' de la tabla 'BI_SERVIDORES' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_SERVIDORES.FECHA_MODIFICACIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property AUTO_NOMBRE() As Boolean
            Get
                Return CType(Me(Me.tableBI_SERVIDORES.AUTO_NOMBREColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_SERVIDORES.AUTO_NOMBREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property AUTO_CONNECTION_STRING() As Boolean
            Get
                Return CType(Me(Me.tableBI_SERVIDORES.AUTO_CONNECTION_STRINGColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_SERVIDORES.AUTO_CONNECTION_STRINGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CONECTAR_LOCALMENTE() As Boolean
            Get
                Return CType(Me(Me.tableBI_SERVIDORES.CONECTAR_LOCALMENTEColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_SERVIDORES.CONECTAR_LOCALMENTEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_TECNOLOGIASRow() As BI_TECNOLOGIASRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_TECNOLOGIAS_BI_SERVIDORES")),BI_TECNOLOGIASRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_TECNOLOGIAS_BI_SERVIDORES"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_TECNOLOGIANull() As Boolean
            Return Me.IsNull(Me.tableBI_SERVIDORES.ID_TECNOLOGIAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_TECNOLOGIANull()
            Me(Me.tableBI_SERVIDORES.ID_TECNOLOGIAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFECHA_CREACIONNull() As Boolean
            Return Me.IsNull(Me.tableBI_SERVIDORES.FECHA_CREACIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFECHA_CREACIONNull()
            Me(Me.tableBI_SERVIDORES.FECHA_CREACIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFECHA_MODIFICACIONNull() As Boolean
            Return Me.IsNull(Me.tableBI_SERVIDORES.FECHA_MODIFICACIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFECHA_MODIFICACIONNull()
            Me(Me.tableBI_SERVIDORES.FECHA_MODIFICACIONColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class BI_TIPOS_DATORow
        Inherits Global.System.Data.DataRow
        
        Private tableBI_TIPOS_DATO As BI_TIPOS_DATODataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBI_TIPOS_DATO = CType(Me.Table,BI_TIPOS_DATODataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_TIPO_DATO() As Integer
            Get
                Return CType(Me(Me.tableBI_TIPOS_DATO.ID_TIPO_DATOColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_TIPOS_DATO.ID_TIPO_DATOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_TECNOLOGIA() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_TIPOS_DATO.ID_TECNOLOGIAColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_TECNOLOGIA' de la tabla 'BI_TIPOS_DATO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_TIPOS_DATO.ID_TECNOLOGIAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NOMBRE() As String
            Get
                Return CType(Me(Me.tableBI_TIPOS_DATO.NOMBREColumn),String)
            End Get
            Set
                Me(Me.tableBI_TIPOS_DATO.NOMBREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TIPO_DATO_BNG() As String
            Get
                Return CType(Me(Me.tableBI_TIPOS_DATO.TIPO_DATO_BNGColumn),String)
            End Get
            Set
                Me(Me.tableBI_TIPOS_DATO.TIPO_DATO_BNGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TIENE_CHAR_LONGITUD() As Boolean
            Get
                Return CType(Me(Me.tableBI_TIPOS_DATO.TIENE_CHAR_LONGITUDColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_TIPOS_DATO.TIENE_CHAR_LONGITUDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TIENE_NUM_PRECISION() As Boolean
            Get
                Return CType(Me(Me.tableBI_TIPOS_DATO.TIENE_NUM_PRECISIONColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_TIPOS_DATO.TIENE_NUM_PRECISIONColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
