Option Strict Off
Option Explicit On

Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    
    Partial Public Class BI_USUARIOSRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DEBE_CAMBIAR_PASSWORD() As Boolean
            Get
                Return CType(Me(Me.tableBI_USUARIOS.DEBE_CAMBIAR_PASSWORDColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_USUARIOS.DEBE_CAMBIAR_PASSWORDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PERMITIR_PASSWORD_NULO() As Boolean
            Get
                Return CType(Me(Me.tableBI_USUARIOS.PERMITIR_PASSWORD_NULOColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_USUARIOS.PERMITIR_PASSWORD_NULOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ES_GRUPO() As Boolean
            Get
                Return CType(Me(Me.tableBI_USUARIOS.ES_GRUPOColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_USUARIOS.ES_GRUPOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FECHA_PASSWORD() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBI_USUARIOS.FECHA_PASSWORDColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_PASSWORD' de la tabla 'BI_USUARIOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_USUARIOS.FECHA_PASSWORDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FECHA_CREACION() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBI_USUARIOS.FECHA_CREACIONColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_CREACION' de la tabla 'BI_USUARIOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_USUARIOS.FECHA_CREACIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FECHA_MODIFICACION() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBI_USUARIOS.FECHA_MODIFICACIONColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_MODIFICACION' de la tabla 'BI_USUARIOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_USUARIOS.FECHA_MODIFICACIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_USUARIO_PADRE() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_USUARIOS.ID_USUARIO_PADREColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_USUARIO_PADRE' de la tabla 'BI_USUARIOS' es DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tableBI_USUARIOS.ID_USUARIO_PADREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_USUARIOSRowParent() As BI_USUARIOSRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_USUARIOS_BI_USUARIOS")),BI_USUARIOSRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_USUARIOS_BI_USUARIOS"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_REPOSITORIOSRow() As BI_REPOSITORIOSRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_REPOSITORIOS_BI_USUARIOS")),BI_REPOSITORIOSRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_REPOSITORIOS_BI_USUARIOS"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_REPOSITORIONull() As Boolean
            Return Me.IsNull(Me.tableBI_USUARIOS.ID_REPOSITORIOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_REPOSITORIONull()
            Me(Me.tableBI_USUARIOS.ID_REPOSITORIOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_APLICACION_PREDETERMINADANull() As Boolean
            Return Me.IsNull(Me.tableBI_USUARIOS.ID_APLICACION_PREDETERMINADAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_APLICACION_PREDETERMINADANull()
            Me(Me.tableBI_USUARIOS.ID_APLICACION_PREDETERMINADAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_USUARIO_PRINCIPALNull() As Boolean
            Return Me.IsNull(Me.tableBI_USUARIOS.ID_USUARIO_PRINCIPALColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_USUARIO_PRINCIPALNull()
            Me(Me.tableBI_USUARIOS.ID_USUARIO_PRINCIPALColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFECHA_PASSWORDNull() As Boolean
            Return Me.IsNull(Me.tableBI_USUARIOS.FECHA_PASSWORDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFECHA_PASSWORDNull()
            Me(Me.tableBI_USUARIOS.FECHA_PASSWORDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFECHA_CREACIONNull() As Boolean
            Return Me.IsNull(Me.tableBI_USUARIOS.FECHA_CREACIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFECHA_CREACIONNull()
            Me(Me.tableBI_USUARIOS.FECHA_CREACIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFECHA_MODIFICACIONNull() As Boolean
            Return Me.IsNull(Me.tableBI_USUARIOS.FECHA_MODIFICACIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFECHA_MODIFICACIONNull()
            Me(Me.tableBI_USUARIOS.FECHA_MODIFICACIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_USUARIO_PADRENull() As Boolean
            Return Me.IsNull(Me.tableBI_USUARIOS.ID_USUARIO_PADREColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_USUARIO_PADRENull()
            Me(Me.tableBI_USUARIOS.ID_USUARIO_PADREColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_PLANIFICACIONESRows() As BI_PLANIFICACIONESRow()
            If (Me.Table.ChildRelations("FK_BI_USUARIOS_BI_PLANIFICACIONES") Is Nothing) Then
                Return New BI_PLANIFICACIONESRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_USUARIOS_BI_PLANIFICACIONES")),BI_PLANIFICACIONESRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_USUARIOSRows() As BI_USUARIOSRow()
            If (Me.Table.ChildRelations("FK_BI_USUARIOS_BI_USUARIOS") Is Nothing) Then
                Return New BI_USUARIOSRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_USUARIOS_BI_USUARIOS")),BI_USUARIOSRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class BI_PLANIFICACIONESRow
        Inherits Global.System.Data.DataRow
        
        Private tableBI_PLANIFICACIONES As BI_PLANIFICACIONESDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBI_PLANIFICACIONES = CType(Me.Table,BI_PLANIFICACIONESDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_PLANIFICACION() As Integer
            Get
                Return CType(Me(Me.tableBI_PLANIFICACIONES.ID_PLANIFICACIONColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_PLANIFICACIONES.ID_PLANIFICACIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_USUARIO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_PLANIFICACIONES.ID_USUARIOColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_USUARIO' de la tabla 'BI_PLANIFICACIONES' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_PLANIFICACIONES.ID_USUARIOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NOMBRE() As String
            Get
                Return CType(Me(Me.tableBI_PLANIFICACIONES.NOMBREColumn),String)
            End Get
            Set
                Me(Me.tableBI_PLANIFICACIONES.NOMBREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property POSICION() As Integer
            Get
                Return CType(Me(Me.tableBI_PLANIFICACIONES.POSICIONColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_PLANIFICACIONES.POSICIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FRECUENCIA() As String
            Get
                Return CType(Me(Me.tableBI_PLANIFICACIONES.FRECUENCIAColumn),String)
            End Get
            Set
                Me(Me.tableBI_PLANIFICACIONES.FRECUENCIAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NUM_DIAS_DIARIO() As Integer
            Get
                Return CType(Me(Me.tableBI_PLANIFICACIONES.NUM_DIAS_DIARIOColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_PLANIFICACIONES.NUM_DIAS_DIARIOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DIAS_SEMANA() As String
            Get
                Return CType(Me(Me.tableBI_PLANIFICACIONES.DIAS_SEMANAColumn),String)
            End Get
            Set
                Me(Me.tableBI_PLANIFICACIONES.DIAS_SEMANAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DIAS_MES() As String
            Get
                Return CType(Me(Me.tableBI_PLANIFICACIONES.DIAS_MESColumn),String)
            End Get
            Set
                Me(Me.tableBI_PLANIFICACIONES.DIAS_MESColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FECHA() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBI_PLANIFICACIONES.FECHAColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA' de la tabla 'BI_PLANIFICACIONES' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_PLANIFICACIONES.FECHAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property HORA() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBI_PLANIFICACIONES.HORAColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'HORA' de la tabla 'BI_PLANIFICACIONES' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_PLANIFICACIONES.HORAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property GUARDADO_EN_REPO() As Boolean
            Get
                Return CType(Me(Me.tableBI_PLANIFICACIONES.GUARDADO_EN_REPOColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_PLANIFICACIONES.GUARDADO_EN_REPOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property RUTA_DOCUMENTO() As String
            Get
                Return CType(Me(Me.tableBI_PLANIFICACIONES.RUTA_DOCUMENTOColumn),String)
            End Get
            Set
                Me(Me.tableBI_PLANIFICACIONES.RUTA_DOCUMENTOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ENVIAR_EMAIL() As Boolean
            Get
                Return CType(Me(Me.tableBI_PLANIFICACIONES.ENVIAR_EMAILColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_PLANIFICACIONES.ENVIAR_EMAILColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property EMAIL_DE() As String
            Get
                Return CType(Me(Me.tableBI_PLANIFICACIONES.EMAIL_DEColumn),String)
            End Get
            Set
                Me(Me.tableBI_PLANIFICACIONES.EMAIL_DEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property EMAIL_A() As String
            Get
                Return CType(Me(Me.tableBI_PLANIFICACIONES.EMAIL_AColumn),String)
            End Get
            Set
                Me(Me.tableBI_PLANIFICACIONES.EMAIL_AColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property EMAIL_ASUNTO() As String
            Get
                Return CType(Me(Me.tableBI_PLANIFICACIONES.EMAIL_ASUNTOColumn),String)
            End Get
            Set
                Me(Me.tableBI_PLANIFICACIONES.EMAIL_ASUNTOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property EMAIL_CONTENIDO() As String
            Get
                Return CType(Me(Me.tableBI_PLANIFICACIONES.EMAIL_CONTENIDOColumn),String)
            End Get
            Set
                Me(Me.tableBI_PLANIFICACIONES.EMAIL_CONTENIDOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ADJUNTAR_DOCUMENTO() As Boolean
            Get
                Return CType(Me(Me.tableBI_PLANIFICACIONES.ADJUNTAR_DOCUMENTOColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_PLANIFICACIONES.ADJUNTAR_DOCUMENTOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ACTIVA() As Boolean
            Get
                Return CType(Me(Me.tableBI_PLANIFICACIONES.ACTIVAColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_PLANIFICACIONES.ACTIVAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FECHA_INICIO_ULTIMA_ACTUALIZACION() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBI_PLANIFICACIONES.FECHA_INICIO_ULTIMA_ACTUALIZACIONColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_INICIO_ULTIMA_ACTUALIZACION' de la tabla 'BI_PLANIFI"& _ 
                            "CACIONES' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_PLANIFICACIONES.FECHA_INICIO_ULTIMA_ACTUALIZACIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FECHA_FIN_ULTIMA_ACTUALIZACION() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBI_PLANIFICACIONES.FECHA_FIN_ULTIMA_ACTUALIZACIONColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_FIN_ULTIMA_ACTUALIZACION' de la tabla 'BI_PLANIFICA"& _ 
                            "CIONES' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_PLANIFICACIONES.FECHA_FIN_ULTIMA_ACTUALIZACIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OK_ULTIMA_ACTUALIZACION() As Boolean
            Get
                Return CType(Me(Me.tableBI_PLANIFICACIONES.OK_ULTIMA_ACTUALIZACIONColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_PLANIFICACIONES.OK_ULTIMA_ACTUALIZACIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FECHA_PROXIMA_ACTUALIZACION() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBI_PLANIFICACIONES.FECHA_PROXIMA_ACTUALIZACIONColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_PROXIMA_ACTUALIZACION' de la tabla 'BI_PLANIFICACION"& _ 
                            "ES' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_PLANIFICACIONES.FECHA_PROXIMA_ACTUALIZACIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_DOCUMENTO() As Integer
            Get
                Return CType(Me(Me.tableBI_PLANIFICACIONES.ID_DOCUMENTOColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_PLANIFICACIONES.ID_DOCUMENTOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ACTUALIZACION_EN_MARCHA() As Boolean
            Get
                Return CType(Me(Me.tableBI_PLANIFICACIONES.ACTUALIZACION_EN_MARCHAColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_PLANIFICACIONES.ACTUALIZACION_EN_MARCHAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_USUARIOSRow() As BI_USUARIOSRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_USUARIOS_BI_PLANIFICACIONES")),BI_USUARIOSRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_USUARIOS_BI_PLANIFICACIONES"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_USUARIONull() As Boolean
            Return Me.IsNull(Me.tableBI_PLANIFICACIONES.ID_USUARIOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_USUARIONull()
            Me(Me.tableBI_PLANIFICACIONES.ID_USUARIOColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
