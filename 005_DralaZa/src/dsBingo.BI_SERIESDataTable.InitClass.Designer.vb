Option Strict Off
Option Explicit On

Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BI_SERIESDataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_SERIESRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID_SERIE = New Global.System.Data.DataColumn("ID_SERIE", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_SERIE)
            Me.columnID_PANEL = New Global.System.Data.DataColumn("ID_PANEL", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_PANEL)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnPOSICION = New Global.System.Data.DataColumn("POSICION", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOSICION)
            Me.columnCOLOR_TRANSPARENCY = New Global.System.Data.DataColumn("COLOR_TRANSPARENCY", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOLOR_TRANSPARENCY)
            Me.columnCOLOR = New Global.System.Data.DataColumn("COLOR", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOLOR)
            Me.columnBACK_GRADIENT_END_COLOR = New Global.System.Data.DataColumn("BACK_GRADIENT_END_COLOR", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBACK_GRADIENT_END_COLOR)
            Me.columnBACK_GRADIENT_TYPE = New Global.System.Data.DataColumn("BACK_GRADIENT_TYPE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBACK_GRADIENT_TYPE)
            Me.columnBACK_HATCH_STYLE = New Global.System.Data.DataColumn("BACK_HATCH_STYLE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBACK_HATCH_STYLE)
            Me.columnBORDER_COLOR = New Global.System.Data.DataColumn("BORDER_COLOR", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBORDER_COLOR)
            Me.columnBORDER_STYLE = New Global.System.Data.DataColumn("BORDER_STYLE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBORDER_STYLE)
            Me.columnBORDER_WIDTH = New Global.System.Data.DataColumn("BORDER_WIDTH", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBORDER_WIDTH)
            Me.columnPALETTE = New Global.System.Data.DataColumn("PALETTE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPALETTE)
            Me.columnSHADOW_OFFSET = New Global.System.Data.DataColumn("SHADOW_OFFSET", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSHADOW_OFFSET)
            Me.columnX_AXIS_TYPE = New Global.System.Data.DataColumn("X_AXIS_TYPE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnX_AXIS_TYPE)
            Me.columnY_AXIS_TYPE = New Global.System.Data.DataColumn("Y_AXIS_TYPE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnY_AXIS_TYPE)
            Me.columnSERIE_TYPE = New Global.System.Data.DataColumn("SERIE_TYPE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSERIE_TYPE)
            Me.columnX_VALUE_INDEXED = New Global.System.Data.DataColumn("X_VALUE_INDEXED", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnX_VALUE_INDEXED)
            Me.columnSHOW_LABEL_AS_VALUE = New Global.System.Data.DataColumn("SHOW_LABEL_AS_VALUE", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSHOW_LABEL_AS_VALUE)
            Me.columnMARKER_COLOR = New Global.System.Data.DataColumn("MARKER_COLOR", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMARKER_COLOR)
            Me.columnMARKER_BORDER_COLOR = New Global.System.Data.DataColumn("MARKER_BORDER_COLOR", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMARKER_BORDER_COLOR)
            Me.columnMARKER_SIZE = New Global.System.Data.DataColumn("MARKER_SIZE", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMARKER_SIZE)
            Me.columnMARKER_STEP = New Global.System.Data.DataColumn("MARKER_STEP", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMARKER_STEP)
            Me.columnMARKER_STYLE = New Global.System.Data.DataColumn("MARKER_STYLE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMARKER_STYLE)
            Me.columnDRAWING_STYLE = New Global.System.Data.DataColumn("DRAWING_STYLE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDRAWING_STYLE)
            Me.columnLABEL_FONT = New Global.System.Data.DataColumn("LABEL_FONT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLABEL_FONT)
            Me.columnLABEL_FONT_COLOR = New Global.System.Data.DataColumn("LABEL_FONT_COLOR", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLABEL_FONT_COLOR)
            Me.columnLABEL_BACK_COLOR = New Global.System.Data.DataColumn("LABEL_BACK_COLOR", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLABEL_BACK_COLOR)
            Me.columnLABEL = New Global.System.Data.DataColumn("LABEL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLABEL)
            Me.columnLEGEND_TEXT = New Global.System.Data.DataColumn("LEGEND_TEXT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLEGEND_TEXT)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID_SERIE}, true))
            Me.columnID_SERIE.AllowDBNull = false
            Me.columnID_SERIE.Unique = true
            Me.columnNOMBRE.AllowDBNull = false
            Me.columnNOMBRE.DefaultValue = CType("",String)
            Me.columnNOMBRE.MaxLength = 100
            Me.columnPOSICION.AllowDBNull = false
            Me.columnPOSICION.DefaultValue = CType(-1,Integer)
            Me.columnCOLOR_TRANSPARENCY.AllowDBNull = false
            Me.columnCOLOR_TRANSPARENCY.DefaultValue = CType(0,Integer)
            Me.columnCOLOR.AllowDBNull = false
            Me.columnCOLOR.DefaultValue = CType(Integer.MinValue,Integer)
            Me.columnBACK_GRADIENT_END_COLOR.AllowDBNull = false
            Me.columnBACK_GRADIENT_END_COLOR.DefaultValue = CType(Integer.MinValue,Integer)
            Me.columnBACK_GRADIENT_TYPE.AllowDBNull = false
            Me.columnBACK_GRADIENT_TYPE.DefaultValue = CType("",String)
            Me.columnBACK_GRADIENT_TYPE.MaxLength = 25
            Me.columnBACK_HATCH_STYLE.AllowDBNull = false
            Me.columnBACK_HATCH_STYLE.DefaultValue = CType("",String)
            Me.columnBACK_HATCH_STYLE.MaxLength = 25
            Me.columnBORDER_COLOR.AllowDBNull = false
            Me.columnBORDER_COLOR.DefaultValue = CType(Integer.MinValue,Integer)
            Me.columnBORDER_STYLE.AllowDBNull = false
            Me.columnBORDER_STYLE.DefaultValue = CType("",String)
            Me.columnBORDER_STYLE.MaxLength = 25
            Me.columnBORDER_WIDTH.AllowDBNull = false
            Me.columnBORDER_WIDTH.DefaultValue = CType(1,Integer)
            Me.columnPALETTE.AllowDBNull = false
            Me.columnPALETTE.DefaultValue = CType("",String)
            Me.columnPALETTE.MaxLength = 25
            Me.columnSHADOW_OFFSET.AllowDBNull = false
            Me.columnSHADOW_OFFSET.DefaultValue = CType(1,Integer)
            Me.columnX_AXIS_TYPE.AllowDBNull = false
            Me.columnX_AXIS_TYPE.DefaultValue = CType("",String)
            Me.columnX_AXIS_TYPE.MaxLength = 25
            Me.columnY_AXIS_TYPE.AllowDBNull = false
            Me.columnY_AXIS_TYPE.DefaultValue = CType("",String)
            Me.columnY_AXIS_TYPE.MaxLength = 25
            Me.columnSERIE_TYPE.AllowDBNull = false
            Me.columnSERIE_TYPE.DefaultValue = CType("",String)
            Me.columnSERIE_TYPE.MaxLength = 25
            Me.columnX_VALUE_INDEXED.AllowDBNull = false
            Me.columnX_VALUE_INDEXED.DefaultValue = CType(true,Boolean)
            Me.columnSHOW_LABEL_AS_VALUE.AllowDBNull = false
            Me.columnSHOW_LABEL_AS_VALUE.DefaultValue = CType(false,Boolean)
            Me.columnMARKER_COLOR.AllowDBNull = false
            Me.columnMARKER_COLOR.DefaultValue = CType(Integer.MinValue,Integer)
            Me.columnMARKER_BORDER_COLOR.AllowDBNull = false
            Me.columnMARKER_BORDER_COLOR.DefaultValue = CType(Integer.MinValue,Integer)
            Me.columnMARKER_SIZE.AllowDBNull = false
            Me.columnMARKER_SIZE.DefaultValue = CType(3,Integer)
            Me.columnMARKER_STEP.AllowDBNull = false
            Me.columnMARKER_STEP.DefaultValue = CType(3,Integer)
            Me.columnMARKER_STYLE.AllowDBNull = false
            Me.columnMARKER_STYLE.DefaultValue = CType("",String)
            Me.columnMARKER_STYLE.MaxLength = 25
            Me.columnDRAWING_STYLE.AllowDBNull = false
            Me.columnDRAWING_STYLE.DefaultValue = CType("",String)
            Me.columnDRAWING_STYLE.MaxLength = 25
            Me.columnLABEL_FONT.AllowDBNull = false
            Me.columnLABEL_FONT.DefaultValue = CType("",String)
            Me.columnLABEL_FONT.MaxLength = 100
            Me.columnLABEL_FONT_COLOR.AllowDBNull = false
            Me.columnLABEL_FONT_COLOR.DefaultValue = CType(Integer.MinValue,Integer)
            Me.columnLABEL_BACK_COLOR.AllowDBNull = false
            Me.columnLABEL_BACK_COLOR.DefaultValue = CType(Integer.MinValue,Integer)
            Me.columnLABEL.AllowDBNull = false
            Me.columnLABEL.DefaultValue = CType("",String)
            Me.columnLABEL.MaxLength = 100
            Me.columnLEGEND_TEXT.AllowDBNull = false
            Me.columnLEGEND_TEXT.DefaultValue = CType("",String)
            Me.columnLEGEND_TEXT.MaxLength = 100
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewBI_SERIESRow() As BI_SERIESRow
            Return CType(Me.NewRow,BI_SERIESRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BI_SERIESRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BI_SERIESRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent BI_SERIESRowChanged(Me, New BI_SERIESRowChangeEvent(CType(e.Row,BI_SERIESRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent BI_SERIESRowChanging(Me, New BI_SERIESRowChangeEvent(CType(e.Row,BI_SERIESRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent BI_SERIESRowDeleted(Me, New BI_SERIESRowChangeEvent(CType(e.Row,BI_SERIESRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent BI_SERIESRowDeleting(Me, New BI_SERIESRowChangeEvent(CType(e.Row,BI_SERIESRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemoveBI_SERIESRow(ByVal row As BI_SERIESRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsBingo = New dsBingo()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "BI_SERIESDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class BI_ACCIONES_PANELDataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_ACCIONES_PANELRow)
        
        Private columnID_ACCION_PANEL As Global.System.Data.DataColumn
        
        Private columnID_PANEL As Global.System.Data.DataColumn
        
        Private columnID_ACCION As Global.System.Data.DataColumn
        
        Private columnID_CATALOGO As Global.System.Data.DataColumn
        
        Private columnPOSICION As Global.System.Data.DataColumn
        
        Private columnTIPO_ACCION As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "BI_ACCIONES_PANEL"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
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
        Public ReadOnly Property ID_ACCION_PANELColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_ACCION_PANEL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ID_PANELColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_PANEL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ID_ACCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_ACCION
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
        Public ReadOnly Property POSICIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPOSICION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TIPO_ACCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_ACCION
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As BI_ACCIONES_PANELRow
            Get
                Return CType(Me.Rows(index),BI_ACCIONES_PANELRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_ACCIONES_PANELRowChanging As BI_ACCIONES_PANELRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_ACCIONES_PANELRowChanged As BI_ACCIONES_PANELRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_ACCIONES_PANELRowDeleting As BI_ACCIONES_PANELRowChangeEventHandler
        
    End Class
    
End Class
