Option Strict Off
Option Explicit On

Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BI_INFORMESRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_APLICACIONNull()
            Me(Me.tableBI_INFORMES.ID_APLICACIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_CATALOGONull() As Boolean
            Return Me.IsNull(Me.tableBI_INFORMES.ID_CATALOGOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_CATALOGONull()
            Me(Me.tableBI_INFORMES.ID_CATALOGOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_PANEL_AD_HOCNull() As Boolean
            Return Me.IsNull(Me.tableBI_INFORMES.ID_PANEL_AD_HOCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_PANEL_AD_HOCNull()
            Me(Me.tableBI_INFORMES.ID_PANEL_AD_HOCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFECHA_CREACIONNull() As Boolean
            Return Me.IsNull(Me.tableBI_INFORMES.FECHA_CREACIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFECHA_CREACIONNull()
            Me(Me.tableBI_INFORMES.FECHA_CREACIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFECHA_MODIFICACIONNull() As Boolean
            Return Me.IsNull(Me.tableBI_INFORMES.FECHA_MODIFICACIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFECHA_MODIFICACIONNull()
            Me(Me.tableBI_INFORMES.FECHA_MODIFICACIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_INFORME_PADRENull() As Boolean
            Return Me.IsNull(Me.tableBI_INFORMES.ID_INFORME_PADREColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_INFORME_PADRENull()
            Me(Me.tableBI_INFORMES.ID_INFORME_PADREColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_PERMISOSRows() As BI_PERMISOSRow()
            If (Me.Table.ChildRelations("FK_BI_INFORMES_BI_PERMISOS") Is Nothing) Then
                Return New BI_PERMISOSRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_INFORMES_BI_PERMISOS")),BI_PERMISOSRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_DEPENDENCIASRows() As BI_DEPENDENCIASRow()
            If (Me.Table.ChildRelations("FK_BI_INFORMES_BI_DEPENDENCIAS") Is Nothing) Then
                Return New BI_DEPENDENCIASRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_INFORMES_BI_DEPENDENCIAS")),BI_DEPENDENCIASRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_PANELESRows() As BI_PANELESRow()
            If (Me.Table.ChildRelations("FK_BI_INFORMES_BI_PANELES") Is Nothing) Then
                Return New BI_PANELESRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_INFORMES_BI_PANELES")),BI_PANELESRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_INFORMESRows() As BI_INFORMESRow()
            If (Me.Table.ChildRelations("FK_BI_INFORMES_BI_INFORMES") Is Nothing) Then
                Return New BI_INFORMESRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_INFORMES_BI_INFORMES")),BI_INFORMESRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class BI_PANELESRow
        Inherits Global.System.Data.DataRow
        
        Private tableBI_PANELES As BI_PANELESDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBI_PANELES = CType(Me.Table,BI_PANELESDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_PANEL() As Integer
            Get
                Return CType(Me(Me.tableBI_PANELES.ID_PANELColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_PANELES.ID_PANELColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_INFORME() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_PANELES.ID_INFORMEColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_INFORME' de la tabla 'BI_PANELES' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_PANELES.ID_INFORMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_CATALOGO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_PANELES.ID_CATALOGOColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_CATALOGO' de la tabla 'BI_PANELES' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_PANELES.ID_CATALOGOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_PANEL_ACTUALIZAR() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_PANELES.ID_PANEL_ACTUALIZARColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_PANEL_ACTUALIZAR' de la tabla 'BI_PANELES' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_PANELES.ID_PANEL_ACTUALIZARColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NOMBRE() As String
            Get
                Return CType(Me(Me.tableBI_PANELES.NOMBREColumn),String)
            End Get
            Set
                Me(Me.tableBI_PANELES.NOMBREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property POSICION() As Integer
            Get
                Return CType(Me(Me.tableBI_PANELES.POSICIONColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_PANELES.POSICIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TIPO_PRESENTACION() As String
            Get
                Return CType(Me(Me.tableBI_PANELES.TIPO_PRESENTACIONColumn),String)
            End Get
            Set
                Me(Me.tableBI_PANELES.TIPO_PRESENTACIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FECHA_CREACION() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBI_PANELES.FECHA_CREACIONColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_CREACION' de la tabla 'BI_PANELES' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_PANELES.FECHA_CREACIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FECHA_MODIFICACION() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBI_PANELES.FECHA_MODIFICACIONColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_MODIFICACION' de la tabla 'BI_PANELES' es DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_PANELES.FECHA_MODIFICACIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DESCRIPCION() As String
            Get
                Return CType(Me(Me.tableBI_PANELES.DESCRIPCIONColumn),String)
            End Get
            Set
                Me(Me.tableBI_PANELES.DESCRIPCIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ANCHO_APLICACION() As Integer
            Get
                Return CType(Me(Me.tableBI_PANELES.ANCHO_APLICACIONColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_PANELES.ANCHO_APLICACIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ALTO_APLICACION() As Integer
            Get
                Return CType(Me(Me.tableBI_PANELES.ALTO_APLICACIONColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_PANELES.ALTO_APLICACIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TIPO_DIVISION() As String
            Get
                Return CType(Me(Me.tableBI_PANELES.TIPO_DIVISIONColumn),String)
            End Get
            Set
                Me(Me.tableBI_PANELES.TIPO_DIVISIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ES_BASE() As Boolean
            Get
                Return CType(Me(Me.tableBI_PANELES.ES_BASEColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_PANELES.ES_BASEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property AUTOACTUALIZAR() As Boolean
            Get
                Return CType(Me(Me.tableBI_PANELES.AUTOACTUALIZARColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_PANELES.AUTOACTUALIZARColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MIN_SELECCION() As Integer
            Get
                Return CType(Me(Me.tableBI_PANELES.MIN_SELECCIONColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_PANELES.MIN_SELECCIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MAX_SELECCION() As Integer
            Get
                Return CType(Me(Me.tableBI_PANELES.MAX_SELECCIONColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_PANELES.MAX_SELECCIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OCULTAR() As Boolean
            Get
                Return CType(Me(Me.tableBI_PANELES.OCULTARColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_PANELES.OCULTARColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property HABILITAR_ACCIONES() As Boolean
            Get
                Return CType(Me(Me.tableBI_PANELES.HABILITAR_ACCIONESColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_PANELES.HABILITAR_ACCIONESColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PERMITIR_DELETE() As Boolean
            Get
                Return CType(Me(Me.tableBI_PANELES.PERMITIR_DELETEColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_PANELES.PERMITIR_DELETEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ACTUALIZAR_PANEL() As Boolean
            Get
                Return CType(Me(Me.tableBI_PANELES.ACTUALIZAR_PANELColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_PANELES.ACTUALIZAR_PANELColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PERMITIR_INSERT() As Boolean
            Get
                Return CType(Me(Me.tableBI_PANELES.PERMITIR_INSERTColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_PANELES.PERMITIR_INSERTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TIPO_TRATAMIENTO_CAMBIOS() As String
            Get
                Return CType(Me(Me.tableBI_PANELES.TIPO_TRATAMIENTO_CAMBIOSColumn),String)
            End Get
            Set
                Me(Me.tableBI_PANELES.TIPO_TRATAMIENTO_CAMBIOSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property AUTONOMBRE() As Boolean
            Get
                Return CType(Me(Me.tableBI_PANELES.AUTONOMBREColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_PANELES.AUTONOMBREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ES_PANEL_AD_HOC_PRINICPAL() As Boolean
            Get
                Return CType(Me(Me.tableBI_PANELES.ES_PANEL_AD_HOC_PRINICPALColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_PANELES.ES_PANEL_AD_HOC_PRINICPALColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property STAR_SIZE() As String
            Get
                Return CType(Me(Me.tableBI_PANELES.STAR_SIZEColumn),String)
            End Get
            Set
                Me(Me.tableBI_PANELES.STAR_SIZEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LOCALIZACION_PESTANYAS() As String
            Get
                Return CType(Me(Me.tableBI_PANELES.LOCALIZACION_PESTANYASColumn),String)
            End Get
            Set
                Me(Me.tableBI_PANELES.LOCALIZACION_PESTANYASColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PERMITIR_ORDENACION() As Boolean
            Get
                Return CType(Me(Me.tableBI_PANELES.PERMITIR_ORDENACIONColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_PANELES.PERMITIR_ORDENACIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PANEL_BLOQUEADO() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableBI_PANELES.PANEL_BLOQUEADOColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PANEL_BLOQUEADO' de la tabla 'BI_PANELES' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_PANELES.PANEL_BLOQUEADOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TIPO_TAMANYO_COLUMNA() As String
            Get
                Return CType(Me(Me.tableBI_PANELES.TIPO_TAMANYO_COLUMNAColumn),String)
            End Get
            Set
                Me(Me.tableBI_PANELES.TIPO_TAMANYO_COLUMNAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TEXTO_ACCION() As String
            Get
                Return CType(Me(Me.tableBI_PANELES.TEXTO_ACCIONColumn),String)
            End Get
            Set
                Me(Me.tableBI_PANELES.TEXTO_ACCIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ACTUALIZAR_INFORME() As Boolean
            Get
                Return CType(Me(Me.tableBI_PANELES.ACTUALIZAR_INFORMEColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_PANELES.ACTUALIZAR_INFORMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MOSTRAR_MENSAJE_ACCION() As Boolean
            Get
                Return CType(Me(Me.tableBI_PANELES.MOSTRAR_MENSAJE_ACCIONColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_PANELES.MOSTRAR_MENSAJE_ACCIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MENSAJE_ACCION() As String
            Get
                Return CType(Me(Me.tableBI_PANELES.MENSAJE_ACCIONColumn),String)
            End Get
            Set
                Me(Me.tableBI_PANELES.MENSAJE_ACCIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OCULTAR_ICONO_FILTROS() As Boolean
            Get
                Return CType(Me(Me.tableBI_PANELES.OCULTAR_ICONO_FILTROSColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_PANELES.OCULTAR_ICONO_FILTROSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_PANEL_PADRE() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_PANELES.ID_PANEL_PADREColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_PANEL_PADRE' de la tabla 'BI_PANELES' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_PANELES.ID_PANEL_PADREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_PANELESRowParent() As BI_PANELESRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_PANELES_BI_PANELES")),BI_PANELESRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_PANELES_BI_PANELES"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BI_INFORMESRow() As BI_INFORMESRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BI_INFORMES_BI_PANELES")),BI_INFORMESRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_BI_INFORMES_BI_PANELES"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_INFORMENull() As Boolean
            Return Me.IsNull(Me.tableBI_PANELES.ID_INFORMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_INFORMENull()
            Me(Me.tableBI_PANELES.ID_INFORMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_CATALOGONull() As Boolean
            Return Me.IsNull(Me.tableBI_PANELES.ID_CATALOGOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_CATALOGONull()
            Me(Me.tableBI_PANELES.ID_CATALOGOColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
