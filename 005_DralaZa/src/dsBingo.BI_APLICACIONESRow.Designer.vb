Option Strict Off
Option Explicit On

Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BI_APLICACIONESRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property POSICION() As Integer
            Get
                Return CType(Me(Me.tableBI_APLICACIONES.POSICIONColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_APLICACIONES.POSICIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FECHA_CREACION() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBI_APLICACIONES.FECHA_CREACIONColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_CREACION' de la tabla 'BI_APLICACIONES' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_APLICACIONES.FECHA_CREACIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FECHA_MODIFICACION() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBI_APLICACIONES.FECHA_MODIFICACIONColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_MODIFICACION' de la tabla 'BI_APLICACIONES' es DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_APLICACIONES.FECHA_MODIFICACIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DESCRIPCION() As String
            Get
                Return CType(Me(Me.tableBI_APLICACIONES.DESCRIPCIONColumn),String)
            End Get
            Set
                Me(Me.tableBI_APLICACIONES.DESCRIPCIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SEGURO() As Boolean
            Get
                Return CType(Me(Me.tableBI_APLICACIONES.SEGUROColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_APLICACIONES.SEGUROColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TIMEOUT() As Integer
            Get
                Return CType(Me(Me.tableBI_APLICACIONES.TIMEOUTColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_APLICACIONES.TIMEOUTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MAX_NUM_REGISTROS() As Integer
            Get
                Return CType(Me(Me.tableBI_APLICACIONES.MAX_NUM_REGISTROSColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_APLICACIONES.MAX_NUM_REGISTROSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MAX_CONCURRENTES() As Integer
            Get
                Return CType(Me(Me.tableBI_APLICACIONES.MAX_CONCURRENTESColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_APLICACIONES.MAX_CONCURRENTESColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TIPO_CABECERAS() As String
            Get
                Return CType(Me(Me.tableBI_APLICACIONES.TIPO_CABECERASColumn),String)
            End Get
            Set
                Me(Me.tableBI_APLICACIONES.TIPO_CABECERASColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PALETA_COLORES() As String
            Get
                Return CType(Me(Me.tableBI_APLICACIONES.PALETA_COLORESColumn),String)
            End Get
            Set
                Me(Me.tableBI_APLICACIONES.PALETA_COLORESColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MOSTRAR_DATAINPUT() As Boolean
            Get
                Return CType(Me(Me.tableBI_APLICACIONES.MOSTRAR_DATAINPUTColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_APLICACIONES.MOSTRAR_DATAINPUTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PREGUNTAR_ORIGEN_DATOS() As Boolean
            Get
                Return CType(Me(Me.tableBI_APLICACIONES.PREGUNTAR_ORIGEN_DATOSColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_APLICACIONES.PREGUNTAR_ORIGEN_DATOSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_REPOSITORIOSRow() As BI_REPOSITORIOSRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_REPOSITORIOS_BI_APLICACIONES")),BI_REPOSITORIOSRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_REPOSITORIOS_BI_APLICACIONES"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_REPOSITORIONull() As Boolean
            Return Me.IsNull(Me.tableBI_APLICACIONES.ID_REPOSITORIOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_REPOSITORIONull()
            Me(Me.tableBI_APLICACIONES.ID_REPOSITORIOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_CATALOGONull() As Boolean
            Return Me.IsNull(Me.tableBI_APLICACIONES.ID_CATALOGOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_CATALOGONull()
            Me(Me.tableBI_APLICACIONES.ID_CATALOGOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_TEMA_DE_COLORESNull() As Boolean
            Return Me.IsNull(Me.tableBI_APLICACIONES.ID_TEMA_DE_COLORESColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_TEMA_DE_COLORESNull()
            Me(Me.tableBI_APLICACIONES.ID_TEMA_DE_COLORESColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_PLANTILLA_GRAFICONull() As Boolean
            Return Me.IsNull(Me.tableBI_APLICACIONES.ID_PLANTILLA_GRAFICOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_PLANTILLA_GRAFICONull()
            Me(Me.tableBI_APLICACIONES.ID_PLANTILLA_GRAFICOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_PLANTILLA_MEDIDORNull() As Boolean
            Return Me.IsNull(Me.tableBI_APLICACIONES.ID_PLANTILLA_MEDIDORColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_PLANTILLA_MEDIDORNull()
            Me(Me.tableBI_APLICACIONES.ID_PLANTILLA_MEDIDORColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_PLANTILLA_TABLANull() As Boolean
            Return Me.IsNull(Me.tableBI_APLICACIONES.ID_PLANTILLA_TABLAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_PLANTILLA_TABLANull()
            Me(Me.tableBI_APLICACIONES.ID_PLANTILLA_TABLAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_PROPIETARIONull() As Boolean
            Return Me.IsNull(Me.tableBI_APLICACIONES.ID_PROPIETARIOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_PROPIETARIONull()
            Me(Me.tableBI_APLICACIONES.ID_PROPIETARIOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFECHA_CREACIONNull() As Boolean
            Return Me.IsNull(Me.tableBI_APLICACIONES.FECHA_CREACIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFECHA_CREACIONNull()
            Me(Me.tableBI_APLICACIONES.FECHA_CREACIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFECHA_MODIFICACIONNull() As Boolean
            Return Me.IsNull(Me.tableBI_APLICACIONES.FECHA_MODIFICACIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFECHA_MODIFICACIONNull()
            Me(Me.tableBI_APLICACIONES.FECHA_MODIFICACIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_CATALOGOSRows() As BI_CATALOGOSRow()
            If (Me.Table.ChildRelations("FK_BI_APLICACIONES_BI_CATALOGOS") Is Nothing) Then
                Return New BI_CATALOGOSRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_APLICACIONES_BI_CATALOGOS")),BI_CATALOGOSRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_COMPLEMENTOSRows() As BI_COMPLEMENTOSRow()
            If (Me.Table.ChildRelations("FK_BI_APLICACIONES_BI_COMPLEMENTOS") Is Nothing) Then
                Return New BI_COMPLEMENTOSRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_APLICACIONES_BI_COMPLEMENTOS")),BI_COMPLEMENTOSRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_PERMISOSRows() As BI_PERMISOSRow()
            If (Me.Table.ChildRelations("FK_BI_APLICACIONES_BI_PERMISOS") Is Nothing) Then
                Return New BI_PERMISOSRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_APLICACIONES_BI_PERMISOS")),BI_PERMISOSRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_INFORMESRows() As BI_INFORMESRow()
            If (Me.Table.ChildRelations("FK_BI_APLICACIONES_BI_INFORMES") Is Nothing) Then
                Return New BI_INFORMESRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_APLICACIONES_BI_INFORMES")),BI_INFORMESRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_PLANTILLASRows() As BI_PLANTILLASRow()
            If (Me.Table.ChildRelations("FK_BI_APLICACIONES_BI_PLANTILLAS") Is Nothing) Then
                Return New BI_PLANTILLASRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_APLICACIONES_BI_PLANTILLAS")),BI_PLANTILLASRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class BI_INFORMESRow
        Inherits Global.System.Data.DataRow
        
        Private tableBI_INFORMES As BI_INFORMESDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBI_INFORMES = CType(Me.Table,BI_INFORMESDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_INFORME() As Integer
            Get
                Return CType(Me(Me.tableBI_INFORMES.ID_INFORMEColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_INFORMES.ID_INFORMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_APLICACION() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_INFORMES.ID_APLICACIONColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_APLICACION' de la tabla 'BI_INFORMES' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_INFORMES.ID_APLICACIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_CATALOGO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_INFORMES.ID_CATALOGOColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_CATALOGO' de la tabla 'BI_INFORMES' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_INFORMES.ID_CATALOGOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_PANEL_AD_HOC() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_INFORMES.ID_PANEL_AD_HOCColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_PANEL_AD_HOC' de la tabla 'BI_INFORMES' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_INFORMES.ID_PANEL_AD_HOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NOMBRE() As String
            Get
                Return CType(Me(Me.tableBI_INFORMES.NOMBREColumn),String)
            End Get
            Set
                Me(Me.tableBI_INFORMES.NOMBREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property POSICION() As Integer
            Get
                Return CType(Me(Me.tableBI_INFORMES.POSICIONColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_INFORMES.POSICIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ES_CARPETA() As Boolean
            Get
                Return CType(Me(Me.tableBI_INFORMES.ES_CARPETAColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_INFORMES.ES_CARPETAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FECHA_CREACION() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBI_INFORMES.FECHA_CREACIONColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_CREACION' de la tabla 'BI_INFORMES' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_INFORMES.FECHA_CREACIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FECHA_MODIFICACION() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBI_INFORMES.FECHA_MODIFICACIONColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_MODIFICACION' de la tabla 'BI_INFORMES' es DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_INFORMES.FECHA_MODIFICACIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DESCRIPCION() As String
            Get
                Return CType(Me(Me.tableBI_INFORMES.DESCRIPCIONColumn),String)
            End Get
            Set
                Me(Me.tableBI_INFORMES.DESCRIPCIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MOSTRAR_TITULO() As Boolean
            Get
                Return CType(Me(Me.tableBI_INFORMES.MOSTRAR_TITULOColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_INFORMES.MOSTRAR_TITULOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MOSTRAR_BORDE() As Boolean
            Get
                Return CType(Me(Me.tableBI_INFORMES.MOSTRAR_BORDEColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_INFORMES.MOSTRAR_BORDEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LOCALIZACION_PESTANYAS() As String
            Get
                Return CType(Me(Me.tableBI_INFORMES.LOCALIZACION_PESTANYASColumn),String)
            End Get
            Set
                Me(Me.tableBI_INFORMES.LOCALIZACION_PESTANYASColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TIPO_DIVISION() As String
            Get
                Return CType(Me(Me.tableBI_INFORMES.TIPO_DIVISIONColumn),String)
            End Get
            Set
                Me(Me.tableBI_INFORMES.TIPO_DIVISIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ACTUALIZAR_AUTOMATICAMENTE() As Boolean
            Get
                Return CType(Me(Me.tableBI_INFORMES.ACTUALIZAR_AUTOMATICAMENTEColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_INFORMES.ACTUALIZAR_AUTOMATICAMENTEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CONGELADO() As Boolean
            Get
                Return CType(Me(Me.tableBI_INFORMES.CONGELADOColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_INFORMES.CONGELADOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_INFORME_PADRE() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_INFORMES.ID_INFORME_PADREColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_INFORME_PADRE' de la tabla 'BI_INFORMES' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_INFORMES.ID_INFORME_PADREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_INFORMESRowParent() As BI_INFORMESRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_INFORMES_BI_INFORMES")),BI_INFORMESRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_INFORMES_BI_INFORMES"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_APLICACIONESRow() As BI_APLICACIONESRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_APLICACIONES_BI_INFORMES")),BI_APLICACIONESRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_APLICACIONES_BI_INFORMES"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_APLICACIONNull() As Boolean
            Return Me.IsNull(Me.tableBI_INFORMES.ID_APLICACIONColumn)
        End Function
    End Class
    
End Class
