Option Strict Off
Option Explicit On

Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BI_OBJETOS_CONSULTADataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_OBJETOS_CONSULTARow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property FILTRAR_OBJETOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFILTRAR_OBJETO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property PIVOTARColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPIVOTAR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TRATAR_COMO_DIMENSIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTRATAR_COMO_DIMENSION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ES_DATAINPUTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnES_DATAINPUT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TIPO_DATAINPUTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_DATAINPUT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property LOV_DATAINPUTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLOV_DATAINPUT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property VISIBLE_MAXIMIZADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVISIBLE_MAXIMIZADO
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As BI_OBJETOS_CONSULTARow
            Get
                Return CType(Me.Rows(index),BI_OBJETOS_CONSULTARow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_OBJETOS_CONSULTARowChanging As BI_OBJETOS_CONSULTARowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_OBJETOS_CONSULTARowChanged As BI_OBJETOS_CONSULTARowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_OBJETOS_CONSULTARowDeleting As BI_OBJETOS_CONSULTARowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_OBJETOS_CONSULTARowDeleted As BI_OBJETOS_CONSULTARowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddBI_OBJETOS_CONSULTARow(ByVal row As BI_OBJETOS_CONSULTARow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddBI_OBJETOS_CONSULTARow( _
                    ByVal ID_OBJETO_CONSULTA As Integer,  _
                    ByVal parentBI_CONSULTASRowByFK_BI_CONSULTAS_BI_OBJETOS_CONSULTA As BI_CONSULTASRow,  _
                    ByVal ID_CONSULTA_ASOCIADA As Integer,  _
                    ByVal ID_OBJETO_CONSULTA_ASOCIADA As Integer,  _
                    ByVal ID_OBJETO As Integer,  _
                    ByVal NOMBRE As String,  _
                    ByVal POSICION As Integer,  _
                    ByVal ES_FORMULA As Boolean,  _
                    ByVal FORMULA As String,  _
                    ByVal ANCHO_COLUMNA As Integer,  _
                    ByVal VISIBLE As Boolean,  _
                    ByVal AUTO_FORMAT As Boolean,  _
                    ByVal COLOR_FONDO As Integer,  _
                    ByVal COLOR_LETRA As Integer,  _
                    ByVal FORMATO As String,  _
                    ByVal TEXTO_VALOR_NULO As String,  _
                    ByVal COLOR_FONDO_SELECCION As Integer,  _
                    ByVal COLOR_LETRA_SELECCION As Integer,  _
                    ByVal AJUSTAR_TEXTO As String,  _
                    ByVal FUENTE As String,  _
                    ByVal ESTILO_FUENTE As String,  _
                    ByVal TAMANYO_FUENTE As Integer,  _
                    ByVal ALINEACION As String,  _
                    ByVal AUTONOMBRE As Boolean,  _
                    ByVal AUTODESCRIPCION As Boolean,  _
                    ByVal DESCRIPCION As String,  _
                    ByVal FILTRAR_OBJETO As Boolean,  _
                    ByVal PIVOTAR As Boolean,  _
                    ByVal TRATAR_COMO_DIMENSION As Boolean,  _
                    ByVal ES_DATAINPUT As Boolean,  _
                    ByVal TIPO_DATAINPUT As String,  _
                    ByVal LOV_DATAINPUT As String,  _
                    ByVal VISIBLE_MAXIMIZADO As Boolean) As BI_OBJETOS_CONSULTARow
            Dim rowBI_OBJETOS_CONSULTARow As BI_OBJETOS_CONSULTARow = CType(Me.NewRow,BI_OBJETOS_CONSULTARow)
            Dim columnValuesArray() As Object = New Object() {ID_OBJETO_CONSULTA, Nothing, ID_CONSULTA_ASOCIADA, ID_OBJETO_CONSULTA_ASOCIADA, ID_OBJETO, NOMBRE, POSICION, ES_FORMULA, FORMULA, ANCHO_COLUMNA, VISIBLE, AUTO_FORMAT, COLOR_FONDO, COLOR_LETRA, FORMATO, TEXTO_VALOR_NULO, COLOR_FONDO_SELECCION, COLOR_LETRA_SELECCION, AJUSTAR_TEXTO, FUENTE, ESTILO_FUENTE, TAMANYO_FUENTE, ALINEACION, AUTONOMBRE, AUTODESCRIPCION, DESCRIPCION, FILTRAR_OBJETO, PIVOTAR, TRATAR_COMO_DIMENSION, ES_DATAINPUT, TIPO_DATAINPUT, LOV_DATAINPUT, VISIBLE_MAXIMIZADO}
            If (Not (parentBI_CONSULTASRowByFK_BI_CONSULTAS_BI_OBJETOS_CONSULTA) Is Nothing) Then
                columnValuesArray(1) = parentBI_CONSULTASRowByFK_BI_CONSULTAS_BI_OBJETOS_CONSULTA(0)
            End If
            rowBI_OBJETOS_CONSULTARow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBI_OBJETOS_CONSULTARow)
            Return rowBI_OBJETOS_CONSULTARow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByID_OBJETO_CONSULTA(ByVal ID_OBJETO_CONSULTA As Integer) As BI_OBJETOS_CONSULTARow
            Return CType(Me.Rows.Find(New Object() {ID_OBJETO_CONSULTA}),BI_OBJETOS_CONSULTARow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BI_OBJETOS_CONSULTADataTable = CType(MyBase.Clone,BI_OBJETOS_CONSULTADataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BI_OBJETOS_CONSULTADataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID_OBJETO_CONSULTA = MyBase.Columns("ID_OBJETO_CONSULTA")
            Me.columnID_CONSULTA = MyBase.Columns("ID_CONSULTA")
            Me.columnID_CONSULTA_ASOCIADA = MyBase.Columns("ID_CONSULTA_ASOCIADA")
            Me.columnID_OBJETO_CONSULTA_ASOCIADA = MyBase.Columns("ID_OBJETO_CONSULTA_ASOCIADA")
            Me.columnID_OBJETO = MyBase.Columns("ID_OBJETO")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnPOSICION = MyBase.Columns("POSICION")
            Me.columnES_FORMULA = MyBase.Columns("ES_FORMULA")
            Me.columnFORMULA = MyBase.Columns("FORMULA")
            Me.columnANCHO_COLUMNA = MyBase.Columns("ANCHO_COLUMNA")
            Me.columnVISIBLE = MyBase.Columns("VISIBLE")
            Me.columnAUTO_FORMAT = MyBase.Columns("AUTO_FORMAT")
            Me.columnCOLOR_FONDO = MyBase.Columns("COLOR_FONDO")
            Me.columnCOLOR_LETRA = MyBase.Columns("COLOR_LETRA")
            Me.columnFORMATO = MyBase.Columns("FORMATO")
            Me.columnTEXTO_VALOR_NULO = MyBase.Columns("TEXTO_VALOR_NULO")
            Me.columnCOLOR_FONDO_SELECCION = MyBase.Columns("COLOR_FONDO_SELECCION")
            Me.columnCOLOR_LETRA_SELECCION = MyBase.Columns("COLOR_LETRA_SELECCION")
            Me.columnAJUSTAR_TEXTO = MyBase.Columns("AJUSTAR_TEXTO")
            Me.columnFUENTE = MyBase.Columns("FUENTE")
            Me.columnESTILO_FUENTE = MyBase.Columns("ESTILO_FUENTE")
            Me.columnTAMANYO_FUENTE = MyBase.Columns("TAMANYO_FUENTE")
            Me.columnALINEACION = MyBase.Columns("ALINEACION")
            Me.columnAUTONOMBRE = MyBase.Columns("AUTONOMBRE")
            Me.columnAUTODESCRIPCION = MyBase.Columns("AUTODESCRIPCION")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnFILTRAR_OBJETO = MyBase.Columns("FILTRAR_OBJETO")
            Me.columnPIVOTAR = MyBase.Columns("PIVOTAR")
            Me.columnTRATAR_COMO_DIMENSION = MyBase.Columns("TRATAR_COMO_DIMENSION")
            Me.columnES_DATAINPUT = MyBase.Columns("ES_DATAINPUT")
            Me.columnTIPO_DATAINPUT = MyBase.Columns("TIPO_DATAINPUT")
            Me.columnLOV_DATAINPUT = MyBase.Columns("LOV_DATAINPUT")
            Me.columnVISIBLE_MAXIMIZADO = MyBase.Columns("VISIBLE_MAXIMIZADO")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID_OBJETO_CONSULTA = New Global.System.Data.DataColumn("ID_OBJETO_CONSULTA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_OBJETO_CONSULTA)
            Me.columnID_CONSULTA = New Global.System.Data.DataColumn("ID_CONSULTA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_CONSULTA)
            Me.columnID_CONSULTA_ASOCIADA = New Global.System.Data.DataColumn("ID_CONSULTA_ASOCIADA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_CONSULTA_ASOCIADA)
            Me.columnID_OBJETO_CONSULTA_ASOCIADA = New Global.System.Data.DataColumn("ID_OBJETO_CONSULTA_ASOCIADA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_OBJETO_CONSULTA_ASOCIADA)
            Me.columnID_OBJETO = New Global.System.Data.DataColumn("ID_OBJETO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_OBJETO)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnPOSICION = New Global.System.Data.DataColumn("POSICION", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOSICION)
            Me.columnES_FORMULA = New Global.System.Data.DataColumn("ES_FORMULA", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnES_FORMULA)
            Me.columnFORMULA = New Global.System.Data.DataColumn("FORMULA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFORMULA)
            Me.columnANCHO_COLUMNA = New Global.System.Data.DataColumn("ANCHO_COLUMNA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnANCHO_COLUMNA)
            Me.columnVISIBLE = New Global.System.Data.DataColumn("VISIBLE", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVISIBLE)
            Me.columnAUTO_FORMAT = New Global.System.Data.DataColumn("AUTO_FORMAT", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAUTO_FORMAT)
            Me.columnCOLOR_FONDO = New Global.System.Data.DataColumn("COLOR_FONDO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOLOR_FONDO)
            Me.columnCOLOR_LETRA = New Global.System.Data.DataColumn("COLOR_LETRA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOLOR_LETRA)
            Me.columnFORMATO = New Global.System.Data.DataColumn("FORMATO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFORMATO)
            Me.columnTEXTO_VALOR_NULO = New Global.System.Data.DataColumn("TEXTO_VALOR_NULO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTEXTO_VALOR_NULO)
            Me.columnCOLOR_FONDO_SELECCION = New Global.System.Data.DataColumn("COLOR_FONDO_SELECCION", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOLOR_FONDO_SELECCION)
            Me.columnCOLOR_LETRA_SELECCION = New Global.System.Data.DataColumn("COLOR_LETRA_SELECCION", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOLOR_LETRA_SELECCION)
            Me.columnAJUSTAR_TEXTO = New Global.System.Data.DataColumn("AJUSTAR_TEXTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAJUSTAR_TEXTO)
            Me.columnFUENTE = New Global.System.Data.DataColumn("FUENTE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFUENTE)
            Me.columnESTILO_FUENTE = New Global.System.Data.DataColumn("ESTILO_FUENTE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnESTILO_FUENTE)
            Me.columnTAMANYO_FUENTE = New Global.System.Data.DataColumn("TAMANYO_FUENTE", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTAMANYO_FUENTE)
            Me.columnALINEACION = New Global.System.Data.DataColumn("ALINEACION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALINEACION)
            Me.columnAUTONOMBRE = New Global.System.Data.DataColumn("AUTONOMBRE", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAUTONOMBRE)
            Me.columnAUTODESCRIPCION = New Global.System.Data.DataColumn("AUTODESCRIPCION", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAUTODESCRIPCION)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnFILTRAR_OBJETO = New Global.System.Data.DataColumn("FILTRAR_OBJETO", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFILTRAR_OBJETO)
            Me.columnPIVOTAR = New Global.System.Data.DataColumn("PIVOTAR", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPIVOTAR)
            Me.columnTRATAR_COMO_DIMENSION = New Global.System.Data.DataColumn("TRATAR_COMO_DIMENSION", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTRATAR_COMO_DIMENSION)
            Me.columnES_DATAINPUT = New Global.System.Data.DataColumn("ES_DATAINPUT", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnES_DATAINPUT)
            Me.columnTIPO_DATAINPUT = New Global.System.Data.DataColumn("TIPO_DATAINPUT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_DATAINPUT)
            Me.columnLOV_DATAINPUT = New Global.System.Data.DataColumn("LOV_DATAINPUT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLOV_DATAINPUT)
            Me.columnVISIBLE_MAXIMIZADO = New Global.System.Data.DataColumn("VISIBLE_MAXIMIZADO", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVISIBLE_MAXIMIZADO)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID_OBJETO_CONSULTA}, true))
            Me.columnID_OBJETO_CONSULTA.AllowDBNull = false
            Me.columnID_OBJETO_CONSULTA.Unique = true
            Me.columnNOMBRE.AllowDBNull = false
            Me.columnNOMBRE.DefaultValue = CType("",String)
            Me.columnNOMBRE.MaxLength = 100
            Me.columnPOSICION.AllowDBNull = false
            Me.columnPOSICION.DefaultValue = CType(-1,Integer)
            Me.columnES_FORMULA.AllowDBNull = false
            Me.columnES_FORMULA.DefaultValue = CType(false,Boolean)
            Me.columnFORMULA.AllowDBNull = false
            Me.columnFORMULA.DefaultValue = CType("",String)
            Me.columnFORMULA.MaxLength = 1000
            Me.columnANCHO_COLUMNA.AllowDBNull = false
            Me.columnANCHO_COLUMNA.DefaultValue = CType(5,Integer)
            Me.columnVISIBLE.AllowDBNull = false
            Me.columnVISIBLE.DefaultValue = CType(true,Boolean)
            Me.columnAUTO_FORMAT.AllowDBNull = false
            Me.columnAUTO_FORMAT.DefaultValue = CType(true,Boolean)
            Me.columnCOLOR_FONDO.AllowDBNull = false
            Me.columnCOLOR_FONDO.DefaultValue = CType(-2147483648,Integer)
            Me.columnCOLOR_LETRA.AllowDBNull = false
            Me.columnCOLOR_LETRA.DefaultValue = CType(-2147483648,Integer)
            Me.columnFORMATO.AllowDBNull = false
            Me.columnFORMATO.DefaultValue = CType("",String)
            Me.columnFORMATO.MaxLength = 100
            Me.columnTEXTO_VALOR_NULO.AllowDBNull = false
            Me.columnTEXTO_VALOR_NULO.DefaultValue = CType("",String)
            Me.columnTEXTO_VALOR_NULO.MaxLength = 100
            Me.columnCOLOR_FONDO_SELECCION.AllowDBNull = false
            Me.columnCOLOR_FONDO_SELECCION.DefaultValue = CType(-2147483648,Integer)
            Me.columnCOLOR_LETRA_SELECCION.AllowDBNull = false
            Me.columnCOLOR_LETRA_SELECCION.DefaultValue = CType(-2147483648,Integer)
            Me.columnAJUSTAR_TEXTO.AllowDBNull = false
            Me.columnAJUSTAR_TEXTO.DefaultValue = CType("",String)
            Me.columnAJUSTAR_TEXTO.MaxLength = 25
            Me.columnFUENTE.AllowDBNull = false
            Me.columnFUENTE.DefaultValue = CType("",String)
            Me.columnFUENTE.MaxLength = 100
            Me.columnESTILO_FUENTE.AllowDBNull = false
            Me.columnESTILO_FUENTE.DefaultValue = CType("",String)
            Me.columnESTILO_FUENTE.MaxLength = 25
            Me.columnTAMANYO_FUENTE.AllowDBNull = false
            Me.columnTAMANYO_FUENTE.DefaultValue = CType(9,Integer)
            Me.columnALINEACION.AllowDBNull = false
            Me.columnALINEACION.DefaultValue = CType("",String)
            Me.columnALINEACION.MaxLength = 25
            Me.columnAUTONOMBRE.AllowDBNull = false
            Me.columnAUTONOMBRE.DefaultValue = CType(true,Boolean)
            Me.columnAUTODESCRIPCION.AllowDBNull = false
            Me.columnAUTODESCRIPCION.DefaultValue = CType(true,Boolean)
            Me.columnDESCRIPCION.AllowDBNull = false
            Me.columnDESCRIPCION.DefaultValue = CType("",String)
            Me.columnDESCRIPCION.MaxLength = 1000
            Me.columnFILTRAR_OBJETO.AllowDBNull = false
            Me.columnFILTRAR_OBJETO.DefaultValue = CType(true,Boolean)
            Me.columnPIVOTAR.AllowDBNull = false
            Me.columnPIVOTAR.DefaultValue = CType(false,Boolean)
            Me.columnTRATAR_COMO_DIMENSION.AllowDBNull = false
            Me.columnTRATAR_COMO_DIMENSION.DefaultValue = CType(false,Boolean)
            Me.columnES_DATAINPUT.AllowDBNull = false
            Me.columnES_DATAINPUT.DefaultValue = CType(false,Boolean)
            Me.columnTIPO_DATAINPUT.AllowDBNull = false
            Me.columnTIPO_DATAINPUT.DefaultValue = CType("",String)
            Me.columnTIPO_DATAINPUT.MaxLength = 25
            Me.columnLOV_DATAINPUT.AllowDBNull = false
            Me.columnLOV_DATAINPUT.DefaultValue = CType("",String)
            Me.columnLOV_DATAINPUT.MaxLength = 1000
            Me.columnVISIBLE_MAXIMIZADO.AllowDBNull = false
            Me.columnVISIBLE_MAXIMIZADO.DefaultValue = CType(false,Boolean)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewBI_OBJETOS_CONSULTARow() As BI_OBJETOS_CONSULTARow
            Return CType(Me.NewRow,BI_OBJETOS_CONSULTARow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BI_OBJETOS_CONSULTARow(builder)
        End Function
        
    End Class
    
End Class
