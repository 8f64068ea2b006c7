Option Strict Off
Option Explicit On

Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BI_SERIESDataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_SERIESRow)
        
        Private columnID_SERIE As Global.System.Data.DataColumn
        
        Private columnID_PANEL As Global.System.Data.DataColumn
        
        Private columnNOMBRE As Global.System.Data.DataColumn
        
        Private columnPOSICION As Global.System.Data.DataColumn
        
        Private columnCOLOR_TRANSPARENCY As Global.System.Data.DataColumn
        
        Private columnCOLOR As Global.System.Data.DataColumn
        
        Private columnBACK_GRADIENT_END_COLOR As Global.System.Data.DataColumn
        
        Private columnBACK_GRADIENT_TYPE As Global.System.Data.DataColumn
        
        Private columnBACK_HATCH_STYLE As Global.System.Data.DataColumn
        
        Private columnBORDER_COLOR As Global.System.Data.DataColumn
        
        Private columnBORDER_STYLE As Global.System.Data.DataColumn
        
        Private columnBORDER_WIDTH As Global.System.Data.DataColumn
        
        Private columnPALETTE As Global.System.Data.DataColumn
        
        Private columnSHADOW_OFFSET As Global.System.Data.DataColumn
        
        Private columnX_AXIS_TYPE As Global.System.Data.DataColumn
        
        Private columnY_AXIS_TYPE As Global.System.Data.DataColumn
        
        Private columnSERIE_TYPE As Global.System.Data.DataColumn
        
        Private columnX_VALUE_INDEXED As Global.System.Data.DataColumn
        
        Private columnSHOW_LABEL_AS_VALUE As Global.System.Data.DataColumn
        
        Private columnMARKER_COLOR As Global.System.Data.DataColumn
        
        Private columnMARKER_BORDER_COLOR As Global.System.Data.DataColumn
        
        Private columnMARKER_SIZE As Global.System.Data.DataColumn
        
        Private columnMARKER_STEP As Global.System.Data.DataColumn
        
        Private columnMARKER_STYLE As Global.System.Data.DataColumn
        
        Private columnDRAWING_STYLE As Global.System.Data.DataColumn
        
        Private columnLABEL_FONT As Global.System.Data.DataColumn
        
        Private columnLABEL_FONT_COLOR As Global.System.Data.DataColumn
        
        Private columnLABEL_BACK_COLOR As Global.System.Data.DataColumn
        
        Private columnLABEL As Global.System.Data.DataColumn
        
        Private columnLEGEND_TEXT As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property NOMBREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOMBRE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property POSICIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPOSICION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property COLOR_TRANSPARENCYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOLOR_TRANSPARENCY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property COLORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOLOR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property BACK_GRADIENT_END_COLORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBACK_GRADIENT_END_COLOR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property BACK_GRADIENT_TYPEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBACK_GRADIENT_TYPE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property BACK_HATCH_STYLEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBACK_HATCH_STYLE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property BORDER_COLORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBORDER_COLOR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property BORDER_STYLEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBORDER_STYLE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property BORDER_WIDTHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBORDER_WIDTH
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property PALETTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPALETTE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property SHADOW_OFFSETColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSHADOW_OFFSET
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property X_AXIS_TYPEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnX_AXIS_TYPE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Y_AXIS_TYPEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnY_AXIS_TYPE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property SERIE_TYPEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSERIE_TYPE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property X_VALUE_INDEXEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnX_VALUE_INDEXED
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property SHOW_LABEL_AS_VALUEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSHOW_LABEL_AS_VALUE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property MARKER_COLORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMARKER_COLOR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property MARKER_BORDER_COLORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMARKER_BORDER_COLOR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property MARKER_SIZEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMARKER_SIZE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property MARKER_STEPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMARKER_STEP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property MARKER_STYLEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMARKER_STYLE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property DRAWING_STYLEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDRAWING_STYLE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property LABEL_FONTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLABEL_FONT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property LABEL_FONT_COLORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLABEL_FONT_COLOR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property LABEL_BACK_COLORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLABEL_BACK_COLOR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property LABELColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLABEL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property LEGEND_TEXTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLEGEND_TEXT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As BI_SERIESRow
            Get
                Return CType(Me.Rows(index),BI_SERIESRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_SERIESRowChanging As BI_SERIESRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_SERIESRowChanged As BI_SERIESRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_SERIESRowDeleting As BI_SERIESRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_SERIESRowDeleted As BI_SERIESRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddBI_SERIESRow(ByVal row As BI_SERIESRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddBI_SERIESRow( _
                    ByVal ID_SERIE As Integer,  _
                    ByVal parentBI_PANELESRowByFK_BI_PANELES_BI_SERIES As BI_PANELESRow,  _
                    ByVal NOMBRE As String,  _
                    ByVal POSICION As Integer,  _
                    ByVal COLOR_TRANSPARENCY As Integer,  _
                    ByVal COLOR As Integer,  _
                    ByVal BACK_GRADIENT_END_COLOR As Integer,  _
                    ByVal BACK_GRADIENT_TYPE As String,  _
                    ByVal BACK_HATCH_STYLE As String,  _
                    ByVal BORDER_COLOR As Integer,  _
                    ByVal BORDER_STYLE As String,  _
                    ByVal BORDER_WIDTH As Integer,  _
                    ByVal PALETTE As String,  _
                    ByVal SHADOW_OFFSET As Integer,  _
                    ByVal X_AXIS_TYPE As String,  _
                    ByVal Y_AXIS_TYPE As String,  _
                    ByVal SERIE_TYPE As String,  _
                    ByVal X_VALUE_INDEXED As Boolean,  _
                    ByVal SHOW_LABEL_AS_VALUE As Boolean,  _
                    ByVal MARKER_COLOR As Integer,  _
                    ByVal MARKER_BORDER_COLOR As Integer,  _
                    ByVal MARKER_SIZE As Integer,  _
                    ByVal MARKER_STEP As Integer,  _
                    ByVal MARKER_STYLE As String,  _
                    ByVal DRAWING_STYLE As String,  _
                    ByVal LABEL_FONT As String,  _
                    ByVal LABEL_FONT_COLOR As Integer,  _
                    ByVal LABEL_BACK_COLOR As Integer,  _
                    ByVal LABEL As String,  _
                    ByVal LEGEND_TEXT As String) As BI_SERIESRow
            Dim rowBI_SERIESRow As BI_SERIESRow = CType(Me.NewRow,BI_SERIESRow)
            Dim columnValuesArray() As Object = New Object() {ID_SERIE, Nothing, NOMBRE, POSICION, COLOR_TRANSPARENCY, COLOR, BACK_GRADIENT_END_COLOR, BACK_GRADIENT_TYPE, BACK_HATCH_STYLE, BORDER_COLOR, BORDER_STYLE, BORDER_WIDTH, PALETTE, SHADOW_OFFSET, X_AXIS_TYPE, Y_AXIS_TYPE, SERIE_TYPE, X_VALUE_INDEXED, SHOW_LABEL_AS_VALUE, MARKER_COLOR, MARKER_BORDER_COLOR, MARKER_SIZE, MARKER_STEP, MARKER_STYLE, DRAWING_STYLE, LABEL_FONT, LABEL_FONT_COLOR, LABEL_BACK_COLOR, LABEL, LEGEND_TEXT}
            If (Not (parentBI_PANELESRowByFK_BI_PANELES_BI_SERIES) Is Nothing) Then
                columnValuesArray(1) = parentBI_PANELESRowByFK_BI_PANELES_BI_SERIES(0)
            End If
            rowBI_SERIESRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBI_SERIESRow)
            Return rowBI_SERIESRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByID_SERIE(ByVal ID_SERIE As Integer) As BI_SERIESRow
            Return CType(Me.Rows.Find(New Object() {ID_SERIE}),BI_SERIESRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BI_SERIESDataTable = CType(MyBase.Clone,BI_SERIESDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BI_SERIESDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID_SERIE = MyBase.Columns("ID_SERIE")
            Me.columnID_PANEL = MyBase.Columns("ID_PANEL")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnPOSICION = MyBase.Columns("POSICION")
            Me.columnCOLOR_TRANSPARENCY = MyBase.Columns("COLOR_TRANSPARENCY")
            Me.columnCOLOR = MyBase.Columns("COLOR")
            Me.columnBACK_GRADIENT_END_COLOR = MyBase.Columns("BACK_GRADIENT_END_COLOR")
            Me.columnBACK_GRADIENT_TYPE = MyBase.Columns("BACK_GRADIENT_TYPE")
            Me.columnBACK_HATCH_STYLE = MyBase.Columns("BACK_HATCH_STYLE")
            Me.columnBORDER_COLOR = MyBase.Columns("BORDER_COLOR")
            Me.columnBORDER_STYLE = MyBase.Columns("BORDER_STYLE")
            Me.columnBORDER_WIDTH = MyBase.Columns("BORDER_WIDTH")
            Me.columnPALETTE = MyBase.Columns("PALETTE")
            Me.columnSHADOW_OFFSET = MyBase.Columns("SHADOW_OFFSET")
            Me.columnX_AXIS_TYPE = MyBase.Columns("X_AXIS_TYPE")
            Me.columnY_AXIS_TYPE = MyBase.Columns("Y_AXIS_TYPE")
            Me.columnSERIE_TYPE = MyBase.Columns("SERIE_TYPE")
            Me.columnX_VALUE_INDEXED = MyBase.Columns("X_VALUE_INDEXED")
            Me.columnSHOW_LABEL_AS_VALUE = MyBase.Columns("SHOW_LABEL_AS_VALUE")
            Me.columnMARKER_COLOR = MyBase.Columns("MARKER_COLOR")
            Me.columnMARKER_BORDER_COLOR = MyBase.Columns("MARKER_BORDER_COLOR")
            Me.columnMARKER_SIZE = MyBase.Columns("MARKER_SIZE")
            Me.columnMARKER_STEP = MyBase.Columns("MARKER_STEP")
            Me.columnMARKER_STYLE = MyBase.Columns("MARKER_STYLE")
            Me.columnDRAWING_STYLE = MyBase.Columns("DRAWING_STYLE")
            Me.columnLABEL_FONT = MyBase.Columns("LABEL_FONT")
            Me.columnLABEL_FONT_COLOR = MyBase.Columns("LABEL_FONT_COLOR")
            Me.columnLABEL_BACK_COLOR = MyBase.Columns("LABEL_BACK_COLOR")
            Me.columnLABEL = MyBase.Columns("LABEL")
            Me.columnLEGEND_TEXT = MyBase.Columns("LEGEND_TEXT")
        End Sub
        
    End Class
    
End Class
