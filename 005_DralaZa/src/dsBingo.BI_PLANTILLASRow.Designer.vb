Option Strict Off
Option Explicit On

Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BI_TIPOS_DATORow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TIENE_NUM_ESCALA() As Boolean
            Get
                Return CType(Me(Me.tableBI_TIPOS_DATO.TIENE_NUM_ESCALAColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_TIPOS_DATO.TIENE_NUM_ESCALAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_TECNOLOGIASRow() As BI_TECNOLOGIASRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_TECNOLOGIAS_BI_TIPOS_DATO")),BI_TECNOLOGIASRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_TECNOLOGIAS_BI_TIPOS_DATO"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_TECNOLOGIANull() As Boolean
            Return Me.IsNull(Me.tableBI_TIPOS_DATO.ID_TECNOLOGIAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_TECNOLOGIANull()
            Me(Me.tableBI_TIPOS_DATO.ID_TECNOLOGIAColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class BI_PLANTILLASRow
        Inherits Global.System.Data.DataRow
        
        Private tableBI_PLANTILLAS As BI_PLANTILLASDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBI_PLANTILLAS = CType(Me.Table,BI_PLANTILLASDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_PLANTILLA() As Integer
            Get
                Return CType(Me(Me.tableBI_PLANTILLAS.ID_PLANTILLAColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_PLANTILLAS.ID_PLANTILLAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_REPOSITORIO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_PLANTILLAS.ID_REPOSITORIOColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_REPOSITORIO' de la tabla 'BI_PLANTILLAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_PLANTILLAS.ID_REPOSITORIOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_APLICACION() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_PLANTILLAS.ID_APLICACIONColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_APLICACION' de la tabla 'BI_PLANTILLAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_PLANTILLAS.ID_APLICACIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NOMBRE() As String
            Get
                Return CType(Me(Me.tableBI_PLANTILLAS.NOMBREColumn),String)
            End Get
            Set
                Me(Me.tableBI_PLANTILLAS.NOMBREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property POSICION() As Integer
            Get
                Return CType(Me(Me.tableBI_PLANTILLAS.POSICIONColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_PLANTILLAS.POSICIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TIPO_ELEMENTO() As String
            Get
                Return CType(Me(Me.tableBI_PLANTILLAS.TIPO_ELEMENTOColumn),String)
            End Get
            Set
                Me(Me.tableBI_PLANTILLAS.TIPO_ELEMENTOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ES_GRUPO() As Boolean
            Get
                Return CType(Me(Me.tableBI_PLANTILLAS.ES_GRUPOColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_PLANTILLAS.ES_GRUPOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_PLANTILLA_PADRE() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_PLANTILLAS.ID_PLANTILLA_PADREColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_PLANTILLA_PADRE' de la tabla 'BI_PLANTILLAS' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_PLANTILLAS.ID_PLANTILLA_PADREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_PLANTILLASRowParent() As BI_PLANTILLASRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_PLANTILLAS_BI_PLANTILLAS")),BI_PLANTILLASRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_PLANTILLAS_BI_PLANTILLAS"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_APLICACIONESRow() As BI_APLICACIONESRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_APLICACIONES_BI_PLANTILLAS")),BI_APLICACIONESRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_APLICACIONES_BI_PLANTILLAS"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_REPOSITORIOSRow() As BI_REPOSITORIOSRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_REPOSITORIOS_BI_PLANTILLAS")),BI_REPOSITORIOSRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_REPOSITORIOS_BI_PLANTILLAS"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_REPOSITORIONull() As Boolean
            Return Me.IsNull(Me.tableBI_PLANTILLAS.ID_REPOSITORIOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_REPOSITORIONull()
            Me(Me.tableBI_PLANTILLAS.ID_REPOSITORIOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_APLICACIONNull() As Boolean
            Return Me.IsNull(Me.tableBI_PLANTILLAS.ID_APLICACIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_APLICACIONNull()
            Me(Me.tableBI_PLANTILLAS.ID_APLICACIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_PLANTILLA_PADRENull() As Boolean
            Return Me.IsNull(Me.tableBI_PLANTILLAS.ID_PLANTILLA_PADREColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_PLANTILLA_PADRENull()
            Me(Me.tableBI_PLANTILLAS.ID_PLANTILLA_PADREColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_PROPIEDADESRows() As BI_PROPIEDADESRow()
            If (Me.Table.ChildRelations("FK_BI_PLANTILLAS_BI_PROPIEDADES") Is Nothing) Then
                Return New BI_PROPIEDADESRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_PLANTILLAS_BI_PROPIEDADES")),BI_PROPIEDADESRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_PLANTILLASRows() As BI_PLANTILLASRow()
            If (Me.Table.ChildRelations("FK_BI_PLANTILLAS_BI_PLANTILLAS") Is Nothing) Then
                Return New BI_PLANTILLASRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_PLANTILLAS_BI_PLANTILLAS")),BI_PLANTILLASRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class BI_PROPIEDADESRow
        Inherits Global.System.Data.DataRow
        
        Private tableBI_PROPIEDADES As BI_PROPIEDADESDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBI_PROPIEDADES = CType(Me.Table,BI_PROPIEDADESDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_PROPIEDAD() As Integer
            Get
                Return CType(Me(Me.tableBI_PROPIEDADES.ID_PROPIEDADColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_PROPIEDADES.ID_PROPIEDADColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_PLANTILLA() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_PROPIEDADES.ID_PLANTILLAColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_PLANTILLA' de la tabla 'BI_PROPIEDADES' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_PROPIEDADES.ID_PLANTILLAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_PANEL() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_PROPIEDADES.ID_PANELColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_PANEL' de la tabla 'BI_PROPIEDADES' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_PROPIEDADES.ID_PANELColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NOMBRE() As String
            Get
                Return CType(Me(Me.tableBI_PROPIEDADES.NOMBREColumn),String)
            End Get
            Set
                Me(Me.tableBI_PROPIEDADES.NOMBREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TIPO_PROPIEDAD() As String
            Get
                Return CType(Me(Me.tableBI_PROPIEDADES.TIPO_PROPIEDADColumn),String)
            End Get
            Set
                Me(Me.tableBI_PROPIEDADES.TIPO_PROPIEDADColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property VALOR_STRING_1() As String
            Get
                Return CType(Me(Me.tableBI_PROPIEDADES.VALOR_STRING_1Column),String)
            End Get
            Set
                Me(Me.tableBI_PROPIEDADES.VALOR_STRING_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property VALOR_STRING_2() As String
            Get
                Return CType(Me(Me.tableBI_PROPIEDADES.VALOR_STRING_2Column),String)
            End Get
            Set
                Me(Me.tableBI_PROPIEDADES.VALOR_STRING_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property VALOR_INTEGER() As Integer
            Get
                Return CType(Me(Me.tableBI_PROPIEDADES.VALOR_INTEGERColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_PROPIEDADES.VALOR_INTEGERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property VALOR_SINGLE() As Single
            Get
                Return CType(Me(Me.tableBI_PROPIEDADES.VALOR_SINGLEColumn),Single)
            End Get
            Set
                Me(Me.tableBI_PROPIEDADES.VALOR_SINGLEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ES_SINGLE_NAN() As Boolean
            Get
                Return CType(Me(Me.tableBI_PROPIEDADES.ES_SINGLE_NANColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_PROPIEDADES.ES_SINGLE_NANColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property COLOR() As Integer
            Get
                Return CType(Me(Me.tableBI_PROPIEDADES.COLORColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_PROPIEDADES.COLORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_PANELESRow() As BI_PANELESRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_PANELES_BI_PROPIEDADES")),BI_PANELESRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_PANELES_BI_PROPIEDADES"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_PLANTILLASRow() As BI_PLANTILLASRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_PLANTILLAS_BI_PROPIEDADES")),BI_PLANTILLASRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_PLANTILLAS_BI_PROPIEDADES"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_PLANTILLANull() As Boolean
            Return Me.IsNull(Me.tableBI_PROPIEDADES.ID_PLANTILLAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_PLANTILLANull()
            Me(Me.tableBI_PROPIEDADES.ID_PLANTILLAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_PANELNull() As Boolean
            Return Me.IsNull(Me.tableBI_PROPIEDADES.ID_PANELColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_PANELNull()
            Me(Me.tableBI_PROPIEDADES.ID_PANELColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class BI_APLICACIONESRow
        Inherits Global.System.Data.DataRow
        
        Private tableBI_APLICACIONES As BI_APLICACIONESDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBI_APLICACIONES = CType(Me.Table,BI_APLICACIONESDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_APLICACION() As Integer
            Get
                Return CType(Me(Me.tableBI_APLICACIONES.ID_APLICACIONColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_APLICACIONES.ID_APLICACIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_REPOSITORIO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_APLICACIONES.ID_REPOSITORIOColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_REPOSITORIO' de la tabla 'BI_APLICACIONES' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_APLICACIONES.ID_REPOSITORIOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_CATALOGO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_APLICACIONES.ID_CATALOGOColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_CATALOGO' de la tabla 'BI_APLICACIONES' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_APLICACIONES.ID_CATALOGOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_TEMA_DE_COLORES() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_APLICACIONES.ID_TEMA_DE_COLORESColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_TEMA_DE_COLORES' de la tabla 'BI_APLICACIONES' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_APLICACIONES.ID_TEMA_DE_COLORESColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_PLANTILLA_GRAFICO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_APLICACIONES.ID_PLANTILLA_GRAFICOColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_PLANTILLA_GRAFICO' de la tabla 'BI_APLICACIONES' es DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_APLICACIONES.ID_PLANTILLA_GRAFICOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_PLANTILLA_MEDIDOR() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_APLICACIONES.ID_PLANTILLA_MEDIDORColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_PLANTILLA_MEDIDOR' de la tabla 'BI_APLICACIONES' es DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_APLICACIONES.ID_PLANTILLA_MEDIDORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_PLANTILLA_TABLA() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_APLICACIONES.ID_PLANTILLA_TABLAColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_PLANTILLA_TABLA' de la tabla 'BI_APLICACIONES' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_APLICACIONES.ID_PLANTILLA_TABLAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_PROPIETARIO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_APLICACIONES.ID_PROPIETARIOColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_PROPIETARIO' de la tabla 'BI_APLICACIONES' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_APLICACIONES.ID_PROPIETARIOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NOMBRE() As String
            Get
                Return CType(Me(Me.tableBI_APLICACIONES.NOMBREColumn),String)
            End Get
            Set
                Me(Me.tableBI_APLICACIONES.NOMBREColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
