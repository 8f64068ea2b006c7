Option Strict Off
Option Explicit On

Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BI_PANELESDataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_PANELESRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ID_PANELColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_PANEL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ID_INFORMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_INFORME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ID_CATALOGOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_CATALOGO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ID_PANEL_ACTUALIZARColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_PANEL_ACTUALIZAR
            End Get
        End Property
        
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
        Public ReadOnly Property TIPO_PRESENTACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_PRESENTACION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property FECHA_CREACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA_CREACION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property FECHA_MODIFICACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA_MODIFICACION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ANCHO_APLICACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnANCHO_APLICACION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ALTO_APLICACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALTO_APLICACION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TIPO_DIVISIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_DIVISION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ES_BASEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnES_BASE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property AUTOACTUALIZARColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAUTOACTUALIZAR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property MIN_SELECCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMIN_SELECCION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property MAX_SELECCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMAX_SELECCION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property OCULTARColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOCULTAR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property HABILITAR_ACCIONESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHABILITAR_ACCIONES
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property PERMITIR_DELETEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPERMITIR_DELETE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ACTUALIZAR_PANELColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnACTUALIZAR_PANEL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property PERMITIR_INSERTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPERMITIR_INSERT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TIPO_TRATAMIENTO_CAMBIOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_TRATAMIENTO_CAMBIOS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property AUTONOMBREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAUTONOMBRE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ES_PANEL_AD_HOC_PRINICPALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnES_PANEL_AD_HOC_PRINICPAL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property STAR_SIZEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTAR_SIZE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property LOCALIZACION_PESTANYASColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLOCALIZACION_PESTANYAS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property PERMITIR_ORDENACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPERMITIR_ORDENACION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property PANEL_BLOQUEADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPANEL_BLOQUEADO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TIPO_TAMANYO_COLUMNAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_TAMANYO_COLUMNA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TEXTO_ACCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTEXTO_ACCION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ACTUALIZAR_INFORMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnACTUALIZAR_INFORME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property MOSTRAR_MENSAJE_ACCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMOSTRAR_MENSAJE_ACCION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property MENSAJE_ACCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMENSAJE_ACCION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property OCULTAR_ICONO_FILTROSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOCULTAR_ICONO_FILTROS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ID_PANEL_PADREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_PANEL_PADRE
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As BI_PANELESRow
            Get
                Return CType(Me.Rows(index),BI_PANELESRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_PANELESRowChanging As BI_PANELESRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_PANELESRowChanged As BI_PANELESRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_PANELESRowDeleting As BI_PANELESRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_PANELESRowDeleted As BI_PANELESRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddBI_PANELESRow(ByVal row As BI_PANELESRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddBI_PANELESRow(ByVal ID_PANEL As Integer, ByVal parentBI_INFORMESRowByFK_BI_INFORMES_BI_PANELES As BI_INFORMESRow, ByVal ID_CATALOGO As Integer, ByVal ID_PANEL_ACTUALIZAR As Integer, ByVal NOMBRE As String, ByVal POSICION As Integer, ByVal TIPO_PRESENTACION As String, ByVal FECHA_CREACION As Date, ByVal FECHA_MODIFICACION As Date, ByVal DESCRIPCION As String, ByVal ANCHO_APLICACION As Integer, ByVal ALTO_APLICACION As Integer, ByVal TIPO_DIVISION As String, ByVal ES_BASE As Boolean, ByVal AUTOACTUALIZAR As Boolean, ByVal MIN_SELECCION As Integer, ByVal MAX_SELECCION As Integer, ByVal OCULTAR As Boolean, ByVal HABILITAR_ACCIONES As Boolean, ByVal PERMITIR_DELETE As Boolean, ByVal ACTUALIZAR_PANEL As Boolean, ByVal PERMITIR_INSERT As Boolean, ByVal TIPO_TRATAMIENTO_CAMBIOS As String, ByVal AUTONOMBRE As Boolean, ByVal ES_PANEL_AD_HOC_PRINICPAL As Boolean, ByVal STAR_SIZE As String, ByVal LOCALIZACION_PESTANYAS As String, ByVal PERMITIR_ORDENACION As Boolean, ByVal PANEL_BLOQUEADO As Boolean, ByVal TIPO_TAMANYO_COLUMNA As String, ByVal TEXTO_ACCION As String, ByVal ACTUALIZAR_INFORME As Boolean, ByVal MOSTRAR_MENSAJE_ACCION As Boolean, ByVal MENSAJE_ACCION As String, ByVal OCULTAR_ICONO_FILTROS As Boolean, ByVal parentBI_PANELESRowByFK_BI_PANELES_BI_PANELES As BI_PANELESRow) As BI_PANELESRow
            Dim rowBI_PANELESRow As BI_PANELESRow = CType(Me.NewRow,BI_PANELESRow)
            Dim columnValuesArray() As Object = New Object() {ID_PANEL, Nothing, ID_CATALOGO, ID_PANEL_ACTUALIZAR, NOMBRE, POSICION, TIPO_PRESENTACION, FECHA_CREACION, FECHA_MODIFICACION, DESCRIPCION, ANCHO_APLICACION, ALTO_APLICACION, TIPO_DIVISION, ES_BASE, AUTOACTUALIZAR, MIN_SELECCION, MAX_SELECCION, OCULTAR, HABILITAR_ACCIONES, PERMITIR_DELETE, ACTUALIZAR_PANEL, PERMITIR_INSERT, TIPO_TRATAMIENTO_CAMBIOS, AUTONOMBRE, ES_PANEL_AD_HOC_PRINICPAL, STAR_SIZE, LOCALIZACION_PESTANYAS, PERMITIR_ORDENACION, PANEL_BLOQUEADO, TIPO_TAMANYO_COLUMNA, TEXTO_ACCION, ACTUALIZAR_INFORME, MOSTRAR_MENSAJE_ACCION, MENSAJE_ACCION, OCULTAR_ICONO_FILTROS, Nothing}
            If (Not (parentBI_INFORMESRowByFK_BI_INFORMES_BI_PANELES) Is Nothing) Then
                columnValuesArray(1) = parentBI_INFORMESRowByFK_BI_INFORMES_BI_PANELES(0)
            End If
            If (Not (parentBI_PANELESRowByFK_BI_PANELES_BI_PANELES) Is Nothing) Then
                columnValuesArray(35) = parentBI_PANELESRowByFK_BI_PANELES_BI_PANELES(0)
            End If
            rowBI_PANELESRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBI_PANELESRow)
            Return rowBI_PANELESRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByID_PANEL(ByVal ID_PANEL As Integer) As BI_PANELESRow
            Return CType(Me.Rows.Find(New Object() {ID_PANEL}),BI_PANELESRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BI_PANELESDataTable = CType(MyBase.Clone,BI_PANELESDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BI_PANELESDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID_PANEL = MyBase.Columns("ID_PANEL")
            Me.columnID_INFORME = MyBase.Columns("ID_INFORME")
            Me.columnID_CATALOGO = MyBase.Columns("ID_CATALOGO")
            Me.columnID_PANEL_ACTUALIZAR = MyBase.Columns("ID_PANEL_ACTUALIZAR")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnPOSICION = MyBase.Columns("POSICION")
            Me.columnTIPO_PRESENTACION = MyBase.Columns("TIPO_PRESENTACION")
            Me.columnFECHA_CREACION = MyBase.Columns("FECHA_CREACION")
            Me.columnFECHA_MODIFICACION = MyBase.Columns("FECHA_MODIFICACION")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnANCHO_APLICACION = MyBase.Columns("ANCHO_APLICACION")
            Me.columnALTO_APLICACION = MyBase.Columns("ALTO_APLICACION")
            Me.columnTIPO_DIVISION = MyBase.Columns("TIPO_DIVISION")
            Me.columnES_BASE = MyBase.Columns("ES_BASE")
            Me.columnAUTOACTUALIZAR = MyBase.Columns("AUTOACTUALIZAR")
            Me.columnMIN_SELECCION = MyBase.Columns("MIN_SELECCION")
            Me.columnMAX_SELECCION = MyBase.Columns("MAX_SELECCION")
            Me.columnOCULTAR = MyBase.Columns("OCULTAR")
            Me.columnHABILITAR_ACCIONES = MyBase.Columns("HABILITAR_ACCIONES")
            Me.columnPERMITIR_DELETE = MyBase.Columns("PERMITIR_DELETE")
            Me.columnACTUALIZAR_PANEL = MyBase.Columns("ACTUALIZAR_PANEL")
            Me.columnPERMITIR_INSERT = MyBase.Columns("PERMITIR_INSERT")
            Me.columnTIPO_TRATAMIENTO_CAMBIOS = MyBase.Columns("TIPO_TRATAMIENTO_CAMBIOS")
            Me.columnAUTONOMBRE = MyBase.Columns("AUTONOMBRE")
            Me.columnES_PANEL_AD_HOC_PRINICPAL = MyBase.Columns("ES_PANEL_AD_HOC_PRINICPAL")
            Me.columnSTAR_SIZE = MyBase.Columns("STAR_SIZE")
            Me.columnLOCALIZACION_PESTANYAS = MyBase.Columns("LOCALIZACION_PESTANYAS")
            Me.columnPERMITIR_ORDENACION = MyBase.Columns("PERMITIR_ORDENACION")
            Me.columnPANEL_BLOQUEADO = MyBase.Columns("PANEL_BLOQUEADO")
            Me.columnTIPO_TAMANYO_COLUMNA = MyBase.Columns("TIPO_TAMANYO_COLUMNA")
            Me.columnTEXTO_ACCION = MyBase.Columns("TEXTO_ACCION")
            Me.columnACTUALIZAR_INFORME = MyBase.Columns("ACTUALIZAR_INFORME")
            Me.columnMOSTRAR_MENSAJE_ACCION = MyBase.Columns("MOSTRAR_MENSAJE_ACCION")
            Me.columnMENSAJE_ACCION = MyBase.Columns("MENSAJE_ACCION")
            Me.columnOCULTAR_ICONO_FILTROS = MyBase.Columns("OCULTAR_ICONO_FILTROS")
            Me.columnID_PANEL_PADRE = MyBase.Columns("ID_PANEL_PADRE")
        End Sub
        
    End Class
    
End Class
