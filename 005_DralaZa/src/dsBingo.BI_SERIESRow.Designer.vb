Option Strict Off
Option Explicit On

Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BI_ORDENACIONES_CONSULTARow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TIPO_ORDENACION() As String
            Get
                Return CType(Me(Me.tableBI_ORDENACIONES_CONSULTA.TIPO_ORDENACIONColumn),String)
            End Get
            Set
                Me(Me.tableBI_ORDENACIONES_CONSULTA.TIPO_ORDENACIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_CONSULTASRow() As BI_CONSULTASRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_CONSULTAS_BI_ORDENACIONES_CONSULTA")),BI_CONSULTASRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_CONSULTAS_BI_ORDENACIONES_CONSULTA"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_CONSULTANull() As Boolean
            Return Me.IsNull(Me.tableBI_ORDENACIONES_CONSULTA.ID_CONSULTAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_CONSULTANull()
            Me(Me.tableBI_ORDENACIONES_CONSULTA.ID_CONSULTAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_OBJETO_CONSULTANull() As Boolean
            Return Me.IsNull(Me.tableBI_ORDENACIONES_CONSULTA.ID_OBJETO_CONSULTAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_OBJETO_CONSULTANull()
            Me(Me.tableBI_ORDENACIONES_CONSULTA.ID_OBJETO_CONSULTAColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class BI_SERIESRow
        Inherits Global.System.Data.DataRow
        
        Private tableBI_SERIES As BI_SERIESDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBI_SERIES = CType(Me.Table,BI_SERIESDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_SERIE() As Integer
            Get
                Return CType(Me(Me.tableBI_SERIES.ID_SERIEColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_SERIES.ID_SERIEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_PANEL() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_SERIES.ID_PANELColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_PANEL' de la tabla 'BI_SERIES' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_SERIES.ID_PANELColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NOMBRE() As String
            Get
                Return CType(Me(Me.tableBI_SERIES.NOMBREColumn),String)
            End Get
            Set
                Me(Me.tableBI_SERIES.NOMBREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property POSICION() As Integer
            Get
                Return CType(Me(Me.tableBI_SERIES.POSICIONColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_SERIES.POSICIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property COLOR_TRANSPARENCY() As Integer
            Get
                Return CType(Me(Me.tableBI_SERIES.COLOR_TRANSPARENCYColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_SERIES.COLOR_TRANSPARENCYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property COLOR() As Integer
            Get
                Return CType(Me(Me.tableBI_SERIES.COLORColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_SERIES.COLORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BACK_GRADIENT_END_COLOR() As Integer
            Get
                Return CType(Me(Me.tableBI_SERIES.BACK_GRADIENT_END_COLORColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_SERIES.BACK_GRADIENT_END_COLORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BACK_GRADIENT_TYPE() As String
            Get
                Return CType(Me(Me.tableBI_SERIES.BACK_GRADIENT_TYPEColumn),String)
            End Get
            Set
                Me(Me.tableBI_SERIES.BACK_GRADIENT_TYPEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BACK_HATCH_STYLE() As String
            Get
                Return CType(Me(Me.tableBI_SERIES.BACK_HATCH_STYLEColumn),String)
            End Get
            Set
                Me(Me.tableBI_SERIES.BACK_HATCH_STYLEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BORDER_COLOR() As Integer
            Get
                Return CType(Me(Me.tableBI_SERIES.BORDER_COLORColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_SERIES.BORDER_COLORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BORDER_STYLE() As String
            Get
                Return CType(Me(Me.tableBI_SERIES.BORDER_STYLEColumn),String)
            End Get
            Set
                Me(Me.tableBI_SERIES.BORDER_STYLEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BORDER_WIDTH() As Integer
            Get
                Return CType(Me(Me.tableBI_SERIES.BORDER_WIDTHColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_SERIES.BORDER_WIDTHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PALETTE() As String
            Get
                Return CType(Me(Me.tableBI_SERIES.PALETTEColumn),String)
            End Get
            Set
                Me(Me.tableBI_SERIES.PALETTEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SHADOW_OFFSET() As Integer
            Get
                Return CType(Me(Me.tableBI_SERIES.SHADOW_OFFSETColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_SERIES.SHADOW_OFFSETColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property X_AXIS_TYPE() As String
            Get
                Return CType(Me(Me.tableBI_SERIES.X_AXIS_TYPEColumn),String)
            End Get
            Set
                Me(Me.tableBI_SERIES.X_AXIS_TYPEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Y_AXIS_TYPE() As String
            Get
                Return CType(Me(Me.tableBI_SERIES.Y_AXIS_TYPEColumn),String)
            End Get
            Set
                Me(Me.tableBI_SERIES.Y_AXIS_TYPEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SERIE_TYPE() As String
            Get
                Return CType(Me(Me.tableBI_SERIES.SERIE_TYPEColumn),String)
            End Get
            Set
                Me(Me.tableBI_SERIES.SERIE_TYPEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property X_VALUE_INDEXED() As Boolean
            Get
                Return CType(Me(Me.tableBI_SERIES.X_VALUE_INDEXEDColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_SERIES.X_VALUE_INDEXEDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SHOW_LABEL_AS_VALUE() As Boolean
            Get
                Return CType(Me(Me.tableBI_SERIES.SHOW_LABEL_AS_VALUEColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_SERIES.SHOW_LABEL_AS_VALUEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MARKER_COLOR() As Integer
            Get
                Return CType(Me(Me.tableBI_SERIES.MARKER_COLORColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_SERIES.MARKER_COLORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MARKER_BORDER_COLOR() As Integer
            Get
                Return CType(Me(Me.tableBI_SERIES.MARKER_BORDER_COLORColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_SERIES.MARKER_BORDER_COLORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MARKER_SIZE() As Integer
            Get
                Return CType(Me(Me.tableBI_SERIES.MARKER_SIZEColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_SERIES.MARKER_SIZEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MARKER_STEP() As Integer
            Get
                Return CType(Me(Me.tableBI_SERIES.MARKER_STEPColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_SERIES.MARKER_STEPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MARKER_STYLE() As String
            Get
                Return CType(Me(Me.tableBI_SERIES.MARKER_STYLEColumn),String)
            End Get
            Set
                Me(Me.tableBI_SERIES.MARKER_STYLEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DRAWING_STYLE() As String
            Get
                Return CType(Me(Me.tableBI_SERIES.DRAWING_STYLEColumn),String)
            End Get
            Set
                Me(Me.tableBI_SERIES.DRAWING_STYLEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LABEL_FONT() As String
            Get
                Return CType(Me(Me.tableBI_SERIES.LABEL_FONTColumn),String)
            End Get
            Set
                Me(Me.tableBI_SERIES.LABEL_FONTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LABEL_FONT_COLOR() As Integer
            Get
                Return CType(Me(Me.tableBI_SERIES.LABEL_FONT_COLORColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_SERIES.LABEL_FONT_COLORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LABEL_BACK_COLOR() As Integer
            Get
                Return CType(Me(Me.tableBI_SERIES.LABEL_BACK_COLORColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_SERIES.LABEL_BACK_COLORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LABEL() As String
            Get
                Return CType(Me(Me.tableBI_SERIES.LABELColumn),String)
            End Get
            Set
                Me(Me.tableBI_SERIES.LABELColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LEGEND_TEXT() As String
            Get
                Return CType(Me(Me.tableBI_SERIES.LEGEND_TEXTColumn),String)
            End Get
            Set
                Me(Me.tableBI_SERIES.LEGEND_TEXTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_PANELESRow() As BI_PANELESRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_PANELES_BI_SERIES")),BI_PANELESRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_PANELES_BI_SERIES"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_PANELNull() As Boolean
            Return Me.IsNull(Me.tableBI_SERIES.ID_PANELColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_PANELNull()
            Me(Me.tableBI_SERIES.ID_PANELColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class BI_ACCIONES_PANELRow
        Inherits Global.System.Data.DataRow
        
        Private tableBI_ACCIONES_PANEL As BI_ACCIONES_PANELDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBI_ACCIONES_PANEL = CType(Me.Table,BI_ACCIONES_PANELDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_ACCION_PANEL() As Integer
            Get
                Return CType(Me(Me.tableBI_ACCIONES_PANEL.ID_ACCION_PANELColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_ACCIONES_PANEL.ID_ACCION_PANELColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_PANEL() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_ACCIONES_PANEL.ID_PANELColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_PANEL' de la tabla 'BI_ACCIONES_PANEL' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_ACCIONES_PANEL.ID_PANELColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_ACCION() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_ACCIONES_PANEL.ID_ACCIONColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_ACCION' de la tabla 'BI_ACCIONES_PANEL' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_ACCIONES_PANEL.ID_ACCIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_CATALOGO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_ACCIONES_PANEL.ID_CATALOGOColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_CATALOGO' de la tabla 'BI_ACCIONES_PANEL' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_ACCIONES_PANEL.ID_CATALOGOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property POSICION() As Integer
            Get
                Return CType(Me(Me.tableBI_ACCIONES_PANEL.POSICIONColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_ACCIONES_PANEL.POSICIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TIPO_ACCION() As String
            Get
                Return CType(Me(Me.tableBI_ACCIONES_PANEL.TIPO_ACCIONColumn),String)
            End Get
            Set
                Me(Me.tableBI_ACCIONES_PANEL.TIPO_ACCIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_PANELESRow() As BI_PANELESRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_PANELES_BI_ACCIONES_PANEL")),BI_PANELESRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_PANELES_BI_ACCIONES_PANEL"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_PANELNull() As Boolean
            Return Me.IsNull(Me.tableBI_ACCIONES_PANEL.ID_PANELColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_PANELNull()
            Me(Me.tableBI_ACCIONES_PANEL.ID_PANELColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_ACCIONNull() As Boolean
            Return Me.IsNull(Me.tableBI_ACCIONES_PANEL.ID_ACCIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_ACCIONNull()
            Me(Me.tableBI_ACCIONES_PANEL.ID_ACCIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_CATALOGONull() As Boolean
            Return Me.IsNull(Me.tableBI_ACCIONES_PANEL.ID_CATALOGOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_CATALOGONull()
            Me(Me.tableBI_ACCIONES_PANEL.ID_CATALOGOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_PARAMETROS_ACCION_PANELRows() As BI_PARAMETROS_ACCION_PANELRow()
            If (Me.Table.ChildRelations("FK_BI_ACCIONES_PANEL_BI_PARAMETROS_ACCION_PANEL") Is Nothing) Then
                Return New BI_PARAMETROS_ACCION_PANELRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_ACCIONES_PANEL_BI_PARAMETROS_ACCION_PANEL")),BI_PARAMETROS_ACCION_PANELRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class BI_PARAMETROS_ACCION_PANELRow
        Inherits Global.System.Data.DataRow
        
        Private tableBI_PARAMETROS_ACCION_PANEL As BI_PARAMETROS_ACCION_PANELDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBI_PARAMETROS_ACCION_PANEL = CType(Me.Table,BI_PARAMETROS_ACCION_PANELDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_PARAMETRO_ACCION_PANEL() As Integer
            Get
                Return CType(Me(Me.tableBI_PARAMETROS_ACCION_PANEL.ID_PARAMETRO_ACCION_PANELColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_PARAMETROS_ACCION_PANEL.ID_PARAMETRO_ACCION_PANELColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_ACCION_PANEL() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_PARAMETROS_ACCION_PANEL.ID_ACCION_PANELColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_ACCION_PANEL' de la tabla 'BI_PARAMETROS_ACCION_PANEL'"& _ 
                            " es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_PARAMETROS_ACCION_PANEL.ID_ACCION_PANELColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
