Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BI_PARAMETROS_ACCION_PANELRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_OBJETO_CONSULTA() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_PARAMETROS_ACCION_PANEL.ID_OBJETO_CONSULTAColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_OBJETO_CONSULTA' de la tabla 'BI_PARAMETROS_ACCION_PANEL'"& _ 
                            " es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_PARAMETROS_ACCION_PANEL.ID_OBJETO_CONSULTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_PARAMETRO_ACCION() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_PARAMETROS_ACCION_PANEL.ID_PARAMETRO_ACCIONColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_PARAMETRO_ACCION' de la tabla 'BI_PARAMETROS_ACCION_PANEL"& _ 
                            "' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_PARAMETROS_ACCION_PANEL.ID_PARAMETRO_ACCIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property POSICION() As Integer
            Get
                Return CType(Me(Me.tableBI_PARAMETROS_ACCION_PANEL.POSICIONColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_PARAMETROS_ACCION_PANEL.POSICIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property VALOR_CONSTANTE() As String
            Get
                Return CType(Me(Me.tableBI_PARAMETROS_ACCION_PANEL.VALOR_CONSTANTEColumn),String)
            End Get
            Set
                Me(Me.tableBI_PARAMETROS_ACCION_PANEL.VALOR_CONSTANTEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ES_CONSTANTE() As Boolean
            Get
                Return CType(Me(Me.tableBI_PARAMETROS_ACCION_PANEL.ES_CONSTANTEColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_PARAMETROS_ACCION_PANEL.ES_CONSTANTEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TIPO_ACCION() As String
            Get
                Return CType(Me(Me.tableBI_PARAMETROS_ACCION_PANEL.TIPO_ACCIONColumn),String)
            End Get
            Set
                Me(Me.tableBI_PARAMETROS_ACCION_PANEL.TIPO_ACCIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_ACCIONES_PANELRow() As BI_ACCIONES_PANELRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_ACCIONES_PANEL_BI_PARAMETROS_ACCION_PANEL")),BI_ACCIONES_PANELRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_ACCIONES_PANEL_BI_PARAMETROS_ACCION_PANEL"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_ACCION_PANELNull() As Boolean
            Return Me.IsNull(Me.tableBI_PARAMETROS_ACCION_PANEL.ID_ACCION_PANELColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_ACCION_PANELNull()
            Me(Me.tableBI_PARAMETROS_ACCION_PANEL.ID_ACCION_PANELColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_OBJETO_CONSULTANull() As Boolean
            Return Me.IsNull(Me.tableBI_PARAMETROS_ACCION_PANEL.ID_OBJETO_CONSULTAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_OBJETO_CONSULTANull()
            Me(Me.tableBI_PARAMETROS_ACCION_PANEL.ID_OBJETO_CONSULTAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_PARAMETRO_ACCIONNull() As Boolean
            Return Me.IsNull(Me.tableBI_PARAMETROS_ACCION_PANEL.ID_PARAMETRO_ACCIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_PARAMETRO_ACCIONNull()
            Me(Me.tableBI_PARAMETROS_ACCION_PANEL.ID_PARAMETRO_ACCIONColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class BI_DEPENDENCIASRow
        Inherits Global.System.Data.DataRow
        
        Private tableBI_DEPENDENCIAS As BI_DEPENDENCIASDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBI_DEPENDENCIAS = CType(Me.Table,BI_DEPENDENCIASDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_DEPENDENCIA() As Integer
            Get
                Return CType(Me(Me.tableBI_DEPENDENCIAS.ID_DEPENDENCIAColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_DEPENDENCIAS.ID_DEPENDENCIAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_INFORME() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_DEPENDENCIAS.ID_INFORMEColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_INFORME' de la tabla 'BI_DEPENDENCIAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_DEPENDENCIAS.ID_INFORMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_ORIGEN() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_DEPENDENCIAS.ID_ORIGENColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_ORIGEN' de la tabla 'BI_DEPENDENCIAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_DEPENDENCIAS.ID_ORIGENColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_DESTINO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_DEPENDENCIAS.ID_DESTINOColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_DESTINO' de la tabla 'BI_DEPENDENCIAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_DEPENDENCIAS.ID_DESTINOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NOMBRE() As String
            Get
                Return CType(Me(Me.tableBI_DEPENDENCIAS.NOMBREColumn),String)
            End Get
            Set
                Me(Me.tableBI_DEPENDENCIAS.NOMBREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property X0() As Integer
            Get
                Return CType(Me(Me.tableBI_DEPENDENCIAS.X0Column),Integer)
            End Get
            Set
                Me(Me.tableBI_DEPENDENCIAS.X0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Y0() As Integer
            Get
                Return CType(Me(Me.tableBI_DEPENDENCIAS.Y0Column),Integer)
            End Get
            Set
                Me(Me.tableBI_DEPENDENCIAS.Y0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property X1() As Integer
            Get
                Return CType(Me(Me.tableBI_DEPENDENCIAS.X1Column),Integer)
            End Get
            Set
                Me(Me.tableBI_DEPENDENCIAS.X1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Y1() As Integer
            Get
                Return CType(Me(Me.tableBI_DEPENDENCIAS.Y1Column),Integer)
            End Get
            Set
                Me(Me.tableBI_DEPENDENCIAS.Y1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SOLO_ORIGEN_VISIBLE() As Boolean
            Get
                Return CType(Me(Me.tableBI_DEPENDENCIAS.SOLO_ORIGEN_VISIBLEColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_DEPENDENCIAS.SOLO_ORIGEN_VISIBLEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SOLO_HASTA_DESTINO() As Boolean
            Get
                Return CType(Me(Me.tableBI_DEPENDENCIAS.SOLO_HASTA_DESTINOColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_DEPENDENCIAS.SOLO_HASTA_DESTINOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property AUTO_NOMBRE() As Boolean
            Get
                Return CType(Me(Me.tableBI_DEPENDENCIAS.AUTO_NOMBREColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_DEPENDENCIAS.AUTO_NOMBREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_INFORMESRow() As BI_INFORMESRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_INFORMES_BI_DEPENDENCIAS")),BI_INFORMESRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_INFORMES_BI_DEPENDENCIAS"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_INFORMENull() As Boolean
            Return Me.IsNull(Me.tableBI_DEPENDENCIAS.ID_INFORMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_INFORMENull()
            Me(Me.tableBI_DEPENDENCIAS.ID_INFORMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_ORIGENNull() As Boolean
            Return Me.IsNull(Me.tableBI_DEPENDENCIAS.ID_ORIGENColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_ORIGENNull()
            Me(Me.tableBI_DEPENDENCIAS.ID_ORIGENColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_DESTINONull() As Boolean
            Return Me.IsNull(Me.tableBI_DEPENDENCIAS.ID_DESTINOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_DESTINONull()
            Me(Me.tableBI_DEPENDENCIAS.ID_DESTINOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_EXCEPCIONES_DEPENDENCIARows() As BI_EXCEPCIONES_DEPENDENCIARow()
            If (Me.Table.ChildRelations("FK_BI_DEPENDENCIAS_BI_EXCEPCIONES_DEPENDENCIA") Is Nothing) Then
                Return New BI_EXCEPCIONES_DEPENDENCIARow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_DEPENDENCIAS_BI_EXCEPCIONES_DEPENDENCIA")),BI_EXCEPCIONES_DEPENDENCIARow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class BI_EXCEPCIONES_DEPENDENCIARow
        Inherits Global.System.Data.DataRow
        
        Private tableBI_EXCEPCIONES_DEPENDENCIA As BI_EXCEPCIONES_DEPENDENCIADataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBI_EXCEPCIONES_DEPENDENCIA = CType(Me.Table,BI_EXCEPCIONES_DEPENDENCIADataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_EXCEPCION_DEPENDENCIA() As Integer
            Get
                Return CType(Me(Me.tableBI_EXCEPCIONES_DEPENDENCIA.ID_EXCEPCION_DEPENDENCIAColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_EXCEPCIONES_DEPENDENCIA.ID_EXCEPCION_DEPENDENCIAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_DEPENDENCIA() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_EXCEPCIONES_DEPENDENCIA.ID_DEPENDENCIAColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_DEPENDENCIA' de la tabla 'BI_EXCEPCIONES_DEPENDENCIA' es DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_EXCEPCIONES_DEPENDENCIA.ID_DEPENDENCIAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_FILTRO_CONSULTA() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_EXCEPCIONES_DEPENDENCIA.ID_FILTRO_CONSULTAColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_FILTRO_CONSULTA' de la tabla 'BI_EXCEPCIONES_DEPENDENCIA' e"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_EXCEPCIONES_DEPENDENCIA.ID_FILTRO_CONSULTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_OBJETO_CONSULTA() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_EXCEPCIONES_DEPENDENCIA.ID_OBJETO_CONSULTAColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_OBJETO_CONSULTA' de la tabla 'BI_EXCEPCIONES_DEPENDENCIA' e"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_EXCEPCIONES_DEPENDENCIA.ID_OBJETO_CONSULTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_DEPENDENCIASRow() As BI_DEPENDENCIASRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_DEPENDENCIAS_BI_EXCEPCIONES_DEPENDENCIA")),BI_DEPENDENCIASRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_DEPENDENCIAS_BI_EXCEPCIONES_DEPENDENCIA"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_DEPENDENCIANull() As Boolean
            Return Me.IsNull(Me.tableBI_EXCEPCIONES_DEPENDENCIA.ID_DEPENDENCIAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_DEPENDENCIANull()
            Me(Me.tableBI_EXCEPCIONES_DEPENDENCIA.ID_DEPENDENCIAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_FILTRO_CONSULTANull() As Boolean
            Return Me.IsNull(Me.tableBI_EXCEPCIONES_DEPENDENCIA.ID_FILTRO_CONSULTAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_FILTRO_CONSULTANull()
            Me(Me.tableBI_EXCEPCIONES_DEPENDENCIA.ID_FILTRO_CONSULTAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_OBJETO_CONSULTANull() As Boolean
            Return Me.IsNull(Me.tableBI_EXCEPCIONES_DEPENDENCIA.ID_OBJETO_CONSULTAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_OBJETO_CONSULTANull()
            Me(Me.tableBI_EXCEPCIONES_DEPENDENCIA.ID_OBJETO_CONSULTAColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class BI_PERMISOSRow
        Inherits Global.System.Data.DataRow
        
        Private tableBI_PERMISOS As BI_PERMISOSDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBI_PERMISOS = CType(Me.Table,BI_PERMISOSDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_PERMISO() As Integer
            Get
                Return CType(Me(Me.tableBI_PERMISOS.ID_PERMISOColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_PERMISOS.ID_PERMISOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_INFORME() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_PERMISOS.ID_INFORMEColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_INFORME' de la tabla 'BI_PERMISOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_PERMISOS.ID_INFORMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_APLICACION() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_PERMISOS.ID_APLICACIONColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_APLICACION' de la tabla 'BI_PERMISOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_PERMISOS.ID_APLICACIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_OBJETO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_PERMISOS.ID_OBJETOColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_OBJETO' de la tabla 'BI_PERMISOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_PERMISOS.ID_OBJETOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_CATALOGO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_PERMISOS.ID_CATALOGOColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_CATALOGO' de la tabla 'BI_PERMISOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_PERMISOS.ID_CATALOGOColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
