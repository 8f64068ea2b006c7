Option Strict Off
Option Explicit On

Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BI_OBJETOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_OBJETOSRow)
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_OBJETOSRowChanged As BI_OBJETOSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_OBJETOSRowDeleting As BI_OBJETOSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_OBJETOSRowDeleted As BI_OBJETOSRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddBI_OBJETOSRow(ByVal row As BI_OBJETOSRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddBI_OBJETOSRow( _
                    ByVal ID_OBJETO As Integer,  _
                    ByVal parentBI_CATALOGOSRowByFK_BI_CATALOGOS_BI_OBJETOS As BI_CATALOGOSRow,  _
                    ByVal ID_CAMPO As Integer,  _
                    ByVal ID_OBJETO_ORIGEN As Integer,  _
                    ByVal ID_OBJETO_ORDER_BY As Integer,  _
                    ByVal ID_OBJETO_PK As Integer,  _
                    ByVal ID_TABLA_ADICIONAL As Integer,  _
                    ByVal NOMBRE As String,  _
                    ByVal POSICION As Integer,  _
                    ByVal TIPO_OBJETO As String,  _
                    ByVal AUTOSELECT As Boolean,  _
                    ByVal CLAUSULA_SELECT As String,  _
                    ByVal CLAUSULA_WHERE As String,  _
                    ByVal DESCRIPCION As String,  _
                    ByVal TIPO_DATO As String,  _
                    ByVal AUTO_TIPO_DATO_DB As Boolean,  _
                    ByVal TIPO_DATO_DB As String,  _
                    ByVal LONGITUD_DATO As Integer,  _
                    ByVal PRECISION_DATO As Integer,  _
                    ByVal MANTENER_LOV As Boolean,  _
                    ByVal RECURSO_ICONO As Integer,  _
                    ByVal NOMBRE_ETL As String,  _
                    ByVal NOMBRE_CORTO As String,  _
                    ByVal AUTO_NOMBRE_CORTO As Boolean,  _
                    ByVal AUTO_NOMBRE_ETL As Boolean,  _
                    ByVal FORMATO As String,  _
                    ByVal TIPO_DIMENSION_TIEMPO As String,  _
                    ByVal ACTUALIZAR_LOV_CADA_VEZ As Boolean,  _
                    ByVal ES_DIMENSION_GEOGRAFICA As Boolean,  _
                    ByVal CLAUSULA_DIM_GEOGRAFICA As String,  _
                    ByVal OCULTADO As Boolean,  _
                    ByVal FILTRAR_OBJETO As Boolean,  _
                    ByVal parentBI_OBJETOSRowByFK_BI_OBJETOS_BI_OBJETOS As BI_OBJETOSRow) As BI_OBJETOSRow
            Dim rowBI_OBJETOSRow As BI_OBJETOSRow = CType(Me.NewRow,BI_OBJETOSRow)
            Dim columnValuesArray() As Object = New Object() {ID_OBJETO, Nothing, ID_CAMPO, ID_OBJETO_ORIGEN, ID_OBJETO_ORDER_BY, ID_OBJETO_PK, ID_TABLA_ADICIONAL, NOMBRE, POSICION, TIPO_OBJETO, AUTOSELECT, CLAUSULA_SELECT, CLAUSULA_WHERE, DESCRIPCION, TIPO_DATO, AUTO_TIPO_DATO_DB, TIPO_DATO_DB, LONGITUD_DATO, PRECISION_DATO, MANTENER_LOV, RECURSO_ICONO, NOMBRE_ETL, NOMBRE_CORTO, AUTO_NOMBRE_CORTO, AUTO_NOMBRE_ETL, FORMATO, TIPO_DIMENSION_TIEMPO, ACTUALIZAR_LOV_CADA_VEZ, ES_DIMENSION_GEOGRAFICA, CLAUSULA_DIM_GEOGRAFICA, OCULTADO, FILTRAR_OBJETO, Nothing}
            If (Not (parentBI_CATALOGOSRowByFK_BI_CATALOGOS_BI_OBJETOS) Is Nothing) Then
                columnValuesArray(1) = parentBI_CATALOGOSRowByFK_BI_CATALOGOS_BI_OBJETOS(0)
            End If
            If (Not (parentBI_OBJETOSRowByFK_BI_OBJETOS_BI_OBJETOS) Is Nothing) Then
                columnValuesArray(32) = parentBI_OBJETOSRowByFK_BI_OBJETOS_BI_OBJETOS(0)
            End If
            rowBI_OBJETOSRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBI_OBJETOSRow)
            Return rowBI_OBJETOSRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByID_OBJETO(ByVal ID_OBJETO As Integer) As BI_OBJETOSRow
            Return CType(Me.Rows.Find(New Object() {ID_OBJETO}),BI_OBJETOSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BI_OBJETOSDataTable = CType(MyBase.Clone,BI_OBJETOSDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BI_OBJETOSDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID_OBJETO = MyBase.Columns("ID_OBJETO")
            Me.columnID_CATALOGO = MyBase.Columns("ID_CATALOGO")
            Me.columnID_CAMPO = MyBase.Columns("ID_CAMPO")
            Me.columnID_OBJETO_ORIGEN = MyBase.Columns("ID_OBJETO_ORIGEN")
            Me.columnID_OBJETO_ORDER_BY = MyBase.Columns("ID_OBJETO_ORDER_BY")
            Me.columnID_OBJETO_PK = MyBase.Columns("ID_OBJETO_PK")
            Me.columnID_TABLA_ADICIONAL = MyBase.Columns("ID_TABLA_ADICIONAL")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnPOSICION = MyBase.Columns("POSICION")
            Me.columnTIPO_OBJETO = MyBase.Columns("TIPO_OBJETO")
            Me.columnAUTOSELECT = MyBase.Columns("AUTOSELECT")
            Me.columnCLAUSULA_SELECT = MyBase.Columns("CLAUSULA_SELECT")
            Me.columnCLAUSULA_WHERE = MyBase.Columns("CLAUSULA_WHERE")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnTIPO_DATO = MyBase.Columns("TIPO_DATO")
            Me.columnAUTO_TIPO_DATO_DB = MyBase.Columns("AUTO_TIPO_DATO_DB")
            Me.columnTIPO_DATO_DB = MyBase.Columns("TIPO_DATO_DB")
            Me.columnLONGITUD_DATO = MyBase.Columns("LONGITUD_DATO")
            Me.columnPRECISION_DATO = MyBase.Columns("PRECISION_DATO")
            Me.columnMANTENER_LOV = MyBase.Columns("MANTENER_LOV")
            Me.columnRECURSO_ICONO = MyBase.Columns("RECURSO_ICONO")
            Me.columnNOMBRE_ETL = MyBase.Columns("NOMBRE_ETL")
            Me.columnNOMBRE_CORTO = MyBase.Columns("NOMBRE_CORTO")
            Me.columnAUTO_NOMBRE_CORTO = MyBase.Columns("AUTO_NOMBRE_CORTO")
            Me.columnAUTO_NOMBRE_ETL = MyBase.Columns("AUTO_NOMBRE_ETL")
            Me.columnFORMATO = MyBase.Columns("FORMATO")
            Me.columnTIPO_DIMENSION_TIEMPO = MyBase.Columns("TIPO_DIMENSION_TIEMPO")
            Me.columnACTUALIZAR_LOV_CADA_VEZ = MyBase.Columns("ACTUALIZAR_LOV_CADA_VEZ")
            Me.columnES_DIMENSION_GEOGRAFICA = MyBase.Columns("ES_DIMENSION_GEOGRAFICA")
            Me.columnCLAUSULA_DIM_GEOGRAFICA = MyBase.Columns("CLAUSULA_DIM_GEOGRAFICA")
            Me.columnOCULTADO = MyBase.Columns("OCULTADO")
            Me.columnFILTRAR_OBJETO = MyBase.Columns("FILTRAR_OBJETO")
            Me.columnID_OBJETO_PADRE = MyBase.Columns("ID_OBJETO_PADRE")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID_OBJETO = New Global.System.Data.DataColumn("ID_OBJETO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_OBJETO)
            Me.columnID_CATALOGO = New Global.System.Data.DataColumn("ID_CATALOGO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_CATALOGO)
            Me.columnID_CAMPO = New Global.System.Data.DataColumn("ID_CAMPO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_CAMPO)
            Me.columnID_OBJETO_ORIGEN = New Global.System.Data.DataColumn("ID_OBJETO_ORIGEN", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_OBJETO_ORIGEN)
            Me.columnID_OBJETO_ORDER_BY = New Global.System.Data.DataColumn("ID_OBJETO_ORDER_BY", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_OBJETO_ORDER_BY)
            Me.columnID_OBJETO_PK = New Global.System.Data.DataColumn("ID_OBJETO_PK", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_OBJETO_PK)
            Me.columnID_TABLA_ADICIONAL = New Global.System.Data.DataColumn("ID_TABLA_ADICIONAL", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_TABLA_ADICIONAL)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnPOSICION = New Global.System.Data.DataColumn("POSICION", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOSICION)
            Me.columnTIPO_OBJETO = New Global.System.Data.DataColumn("TIPO_OBJETO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_OBJETO)
            Me.columnAUTOSELECT = New Global.System.Data.DataColumn("AUTOSELECT", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAUTOSELECT)
            Me.columnCLAUSULA_SELECT = New Global.System.Data.DataColumn("CLAUSULA_SELECT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCLAUSULA_SELECT)
            Me.columnCLAUSULA_WHERE = New Global.System.Data.DataColumn("CLAUSULA_WHERE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCLAUSULA_WHERE)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnTIPO_DATO = New Global.System.Data.DataColumn("TIPO_DATO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_DATO)
            Me.columnAUTO_TIPO_DATO_DB = New Global.System.Data.DataColumn("AUTO_TIPO_DATO_DB", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAUTO_TIPO_DATO_DB)
            Me.columnTIPO_DATO_DB = New Global.System.Data.DataColumn("TIPO_DATO_DB", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_DATO_DB)
            Me.columnLONGITUD_DATO = New Global.System.Data.DataColumn("LONGITUD_DATO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLONGITUD_DATO)
            Me.columnPRECISION_DATO = New Global.System.Data.DataColumn("PRECISION_DATO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRECISION_DATO)
            Me.columnMANTENER_LOV = New Global.System.Data.DataColumn("MANTENER_LOV", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMANTENER_LOV)
            Me.columnRECURSO_ICONO = New Global.System.Data.DataColumn("RECURSO_ICONO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRECURSO_ICONO)
            Me.columnNOMBRE_ETL = New Global.System.Data.DataColumn("NOMBRE_ETL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE_ETL)
            Me.columnNOMBRE_CORTO = New Global.System.Data.DataColumn("NOMBRE_CORTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE_CORTO)
            Me.columnAUTO_NOMBRE_CORTO = New Global.System.Data.DataColumn("AUTO_NOMBRE_CORTO", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAUTO_NOMBRE_CORTO)
            Me.columnAUTO_NOMBRE_ETL = New Global.System.Data.DataColumn("AUTO_NOMBRE_ETL", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAUTO_NOMBRE_ETL)
            Me.columnFORMATO = New Global.System.Data.DataColumn("FORMATO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFORMATO)
            Me.columnTIPO_DIMENSION_TIEMPO = New Global.System.Data.DataColumn("TIPO_DIMENSION_TIEMPO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_DIMENSION_TIEMPO)
            Me.columnACTUALIZAR_LOV_CADA_VEZ = New Global.System.Data.DataColumn("ACTUALIZAR_LOV_CADA_VEZ", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnACTUALIZAR_LOV_CADA_VEZ)
            Me.columnES_DIMENSION_GEOGRAFICA = New Global.System.Data.DataColumn("ES_DIMENSION_GEOGRAFICA", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnES_DIMENSION_GEOGRAFICA)
            Me.columnCLAUSULA_DIM_GEOGRAFICA = New Global.System.Data.DataColumn("CLAUSULA_DIM_GEOGRAFICA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCLAUSULA_DIM_GEOGRAFICA)
            Me.columnOCULTADO = New Global.System.Data.DataColumn("OCULTADO", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOCULTADO)
            Me.columnFILTRAR_OBJETO = New Global.System.Data.DataColumn("FILTRAR_OBJETO", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFILTRAR_OBJETO)
            Me.columnID_OBJETO_PADRE = New Global.System.Data.DataColumn("ID_OBJETO_PADRE", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_OBJETO_PADRE)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID_OBJETO}, true))
            Me.columnID_OBJETO.AllowDBNull = false
            Me.columnID_OBJETO.Unique = true
            Me.columnNOMBRE.AllowDBNull = false
            Me.columnNOMBRE.DefaultValue = CType("",String)
            Me.columnNOMBRE.MaxLength = 100
            Me.columnPOSICION.AllowDBNull = false
            Me.columnPOSICION.DefaultValue = CType(-1,Integer)
            Me.columnTIPO_OBJETO.AllowDBNull = false
            Me.columnTIPO_OBJETO.DefaultValue = CType("",String)
            Me.columnTIPO_OBJETO.MaxLength = 25
            Me.columnAUTOSELECT.AllowDBNull = false
            Me.columnAUTOSELECT.DefaultValue = CType(false,Boolean)
            Me.columnCLAUSULA_SELECT.AllowDBNull = false
            Me.columnCLAUSULA_SELECT.DefaultValue = CType("",String)
            Me.columnCLAUSULA_SELECT.MaxLength = 1000
            Me.columnCLAUSULA_WHERE.AllowDBNull = false
            Me.columnCLAUSULA_WHERE.DefaultValue = CType("",String)
            Me.columnCLAUSULA_WHERE.MaxLength = 1000
            Me.columnDESCRIPCION.AllowDBNull = false
            Me.columnDESCRIPCION.DefaultValue = CType("",String)
            Me.columnDESCRIPCION.MaxLength = 1000
            Me.columnTIPO_DATO.AllowDBNull = false
            Me.columnTIPO_DATO.DefaultValue = CType("",String)
            Me.columnTIPO_DATO.MaxLength = 25
            Me.columnAUTO_TIPO_DATO_DB.AllowDBNull = false
            Me.columnAUTO_TIPO_DATO_DB.DefaultValue = CType(true,Boolean)
            Me.columnTIPO_DATO_DB.AllowDBNull = false
            Me.columnTIPO_DATO_DB.DefaultValue = CType("",String)
            Me.columnTIPO_DATO_DB.MaxLength = 100
            Me.columnLONGITUD_DATO.AllowDBNull = false
            Me.columnLONGITUD_DATO.DefaultValue = CType(10,Integer)
            Me.columnPRECISION_DATO.AllowDBNull = false
            Me.columnPRECISION_DATO.DefaultValue = CType(10,Integer)
            Me.columnMANTENER_LOV.AllowDBNull = false
            Me.columnMANTENER_LOV.DefaultValue = CType(true,Boolean)
            Me.columnRECURSO_ICONO.AllowDBNull = false
            Me.columnRECURSO_ICONO.DefaultValue = CType(0,Integer)
            Me.columnNOMBRE_ETL.AllowDBNull = false
            Me.columnNOMBRE_ETL.DefaultValue = CType("",String)
            Me.columnNOMBRE_ETL.MaxLength = 100
            Me.columnNOMBRE_CORTO.AllowDBNull = false
            Me.columnNOMBRE_CORTO.DefaultValue = CType("",String)
            Me.columnNOMBRE_CORTO.MaxLength = 100
            Me.columnAUTO_NOMBRE_CORTO.AllowDBNull = false
            Me.columnAUTO_NOMBRE_CORTO.DefaultValue = CType(true,Boolean)
            Me.columnAUTO_NOMBRE_ETL.AllowDBNull = false
            Me.columnAUTO_NOMBRE_ETL.DefaultValue = CType(true,Boolean)
            Me.columnFORMATO.AllowDBNull = false
            Me.columnFORMATO.DefaultValue = CType("",String)
            Me.columnFORMATO.MaxLength = 100
            Me.columnTIPO_DIMENSION_TIEMPO.AllowDBNull = false
            Me.columnTIPO_DIMENSION_TIEMPO.DefaultValue = CType("",String)
            Me.columnTIPO_DIMENSION_TIEMPO.MaxLength = 25
            Me.columnACTUALIZAR_LOV_CADA_VEZ.AllowDBNull = false
            Me.columnACTUALIZAR_LOV_CADA_VEZ.DefaultValue = CType(false,Boolean)
            Me.columnES_DIMENSION_GEOGRAFICA.AllowDBNull = false
            Me.columnES_DIMENSION_GEOGRAFICA.DefaultValue = CType(false,Boolean)
            Me.columnCLAUSULA_DIM_GEOGRAFICA.AllowDBNull = false
            Me.columnCLAUSULA_DIM_GEOGRAFICA.DefaultValue = CType("",String)
            Me.columnCLAUSULA_DIM_GEOGRAFICA.MaxLength = 1000
            Me.columnOCULTADO.AllowDBNull = false
            Me.columnOCULTADO.DefaultValue = CType(false,Boolean)
            Me.columnFILTRAR_OBJETO.AllowDBNull = false
            Me.columnFILTRAR_OBJETO.DefaultValue = CType(true,Boolean)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewBI_OBJETOSRow() As BI_OBJETOSRow
            Return CType(Me.NewRow,BI_OBJETOSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BI_OBJETOSRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BI_OBJETOSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent BI_OBJETOSRowChanged(Me, New BI_OBJETOSRowChangeEvent(CType(e.Row,BI_OBJETOSRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent BI_OBJETOSRowChanging(Me, New BI_OBJETOSRowChangeEvent(CType(e.Row,BI_OBJETOSRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent BI_OBJETOSRowDeleted(Me, New BI_OBJETOSRowChangeEvent(CType(e.Row,BI_OBJETOSRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent BI_OBJETOSRowDeleting(Me, New BI_OBJETOSRowChangeEvent(CType(e.Row,BI_OBJETOSRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemoveBI_OBJETOSRow(ByVal row As BI_OBJETOSRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
