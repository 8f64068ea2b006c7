Option Strict Off
Option Explicit On

Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BI_OBJETOS_CONSULTADataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_OBJETOS_CONSULTARow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BI_OBJETOS_CONSULTARow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.BI_OBJETOS_CONSULTARowChangedEvent) Is Nothing) Then
                RaiseEvent BI_OBJETOS_CONSULTARowChanged(Me, New BI_OBJETOS_CONSULTARowChangeEvent(CType(e.Row,BI_OBJETOS_CONSULTARow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.BI_OBJETOS_CONSULTARowChangingEvent) Is Nothing) Then
                RaiseEvent BI_OBJETOS_CONSULTARowChanging(Me, New BI_OBJETOS_CONSULTARowChangeEvent(CType(e.Row,BI_OBJETOS_CONSULTARow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.BI_OBJETOS_CONSULTARowDeletedEvent) Is Nothing) Then
                RaiseEvent BI_OBJETOS_CONSULTARowDeleted(Me, New BI_OBJETOS_CONSULTARowChangeEvent(CType(e.Row,BI_OBJETOS_CONSULTARow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.BI_OBJETOS_CONSULTARowDeletingEvent) Is Nothing) Then
                RaiseEvent BI_OBJETOS_CONSULTARowDeleting(Me, New BI_OBJETOS_CONSULTARowChangeEvent(CType(e.Row,BI_OBJETOS_CONSULTARow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemoveBI_OBJETOS_CONSULTARow(ByVal row As BI_OBJETOS_CONSULTARow)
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
            attribute2.FixedValue = "BI_OBJETOS_CONSULTADataTable"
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
    Partial Public Class BI_FORMATOS_CONDICIONALESDataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_FORMATOS_CONDICIONALESRow)

        Private columnID_FORMATO_CONDICIONAL As Global.System.Data.DataColumn

        Private columnID_OBJETO_CONSULTA As Global.System.Data.DataColumn

        Private columnID_INDICADOR As Global.System.Data.DataColumn

        Private columnNOMBRE As Global.System.Data.DataColumn

        Private columnPOSICION As Global.System.Data.DataColumn

        Private columnFORMULA As Global.System.Data.DataColumn

        Private columnCOLOR_FONDO As Global.System.Data.DataColumn

        Private columnCOLOR_LETRA As Global.System.Data.DataColumn

        Private columnCOLOR_MIN As Global.System.Data.DataColumn

        Private columnCOLOR_MEDIO As Global.System.Data.DataColumn

        Private columnCOLOR_MAX As Global.System.Data.DataColumn

        Private columnTIPO_FORMATO As Global.System.Data.DataColumn

        Private columnTIPO_ESCALA As Global.System.Data.DataColumn

        Private columnTIPO_TOPBOTTOM As Global.System.Data.DataColumn

        Private columnSUBTIPO_TOPBOTTOM As Global.System.Data.DataColumn

        Private columnTIPO_INTERVALO As Global.System.Data.DataColumn

        Private columnINTERVALO_MIN As Global.System.Data.DataColumn

        Private columnINTERVALO_MAX As Global.System.Data.DataColumn

        Private columnVALOR_TOPBOTTOM As Global.System.Data.DataColumn

        Private columnVALOR_MIN As Global.System.Data.DataColumn

        Private columnVALOR_MEDIO As Global.System.Data.DataColumn

        Private columnVALOR_MAX As Global.System.Data.DataColumn

        Private columnCOLOREAR_ABAJO As Global.System.Data.DataColumn

        Private columnCOLOREAR_ARRIBA As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "BI_FORMATOS_CONDICIONALES"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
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

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property ID_FORMATO_CONDICIONALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_FORMATO_CONDICIONAL
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property ID_OBJETO_CONSULTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_OBJETO_CONSULTA
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property ID_INDICADORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_INDICADOR
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property NOMBREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOMBRE
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property POSICIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPOSICION
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property FORMULAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFORMULA
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property COLOR_FONDOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOLOR_FONDO
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property COLOR_LETRAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOLOR_LETRA
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property COLOR_MINColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOLOR_MIN
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property COLOR_MEDIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOLOR_MEDIO
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property COLOR_MAXColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOLOR_MAX
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property TIPO_FORMATOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_FORMATO
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property TIPO_ESCALAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_ESCALA
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property TIPO_TOPBOTTOMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_TOPBOTTOM
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property SUBTIPO_TOPBOTTOMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUBTIPO_TOPBOTTOM
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property TIPO_INTERVALOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_INTERVALO
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property INTERVALO_MINColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnINTERVALO_MIN
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property INTERVALO_MAXColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnINTERVALO_MAX
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property VALOR_TOPBOTTOMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVALOR_TOPBOTTOM
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property VALOR_MINColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVALOR_MIN
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property VALOR_MEDIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVALOR_MEDIO
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property VALOR_MAXColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVALOR_MAX
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property COLOREAR_ABAJOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOLOREAR_ABAJO
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property COLOREAR_ARRIBAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOLOREAR_ARRIBA
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"), _
         Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As BI_FORMATOS_CONDICIONALESRow
            Get
                Return CType(Me.Rows(index), BI_FORMATOS_CONDICIONALESRow)
            End Get
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Event BI_FORMATOS_CONDICIONALESRowChanging As BI_FORMATOS_CONDICIONALESRowChangeEventHandler

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Event BI_FORMATOS_CONDICIONALESRowChanged As BI_FORMATOS_CONDICIONALESRowChangeEventHandler

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Event BI_FORMATOS_CONDICIONALESRowDeleting As BI_FORMATOS_CONDICIONALESRowChangeEventHandler

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Event BI_FORMATOS_CONDICIONALESRowDeleted As BI_FORMATOS_CONDICIONALESRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Overloads Sub AddBI_FORMATOS_CONDICIONALESRow(ByVal row As BI_FORMATOS_CONDICIONALESRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Overloads Function AddBI_FORMATOS_CONDICIONALESRow(ByVal ID_FORMATO_CONDICIONAL As Integer, ByVal parentBI_OBJETOS_CONSULTARowByFK_BI_OBJETOS_CONSULTA_BI_FORMATOS_CONDICIONALES As BI_OBJETOS_CONSULTARow, ByVal ID_INDICADOR As Integer, ByVal NOMBRE As String, ByVal POSICION As Integer, ByVal FORMULA As String, ByVal COLOR_FONDO As Integer, ByVal COLOR_LETRA As Integer, ByVal COLOR_MIN As Integer, ByVal COLOR_MEDIO As Integer, ByVal COLOR_MAX As Integer, ByVal TIPO_FORMATO As String, ByVal TIPO_ESCALA As String, ByVal TIPO_TOPBOTTOM As String, ByVal SUBTIPO_TOPBOTTOM As String, ByVal TIPO_INTERVALO As String, ByVal INTERVALO_MIN As String, ByVal INTERVALO_MAX As String, ByVal VALOR_TOPBOTTOM As Single, ByVal VALOR_MIN As Single, ByVal VALOR_MEDIO As Single, ByVal VALOR_MAX As Single, ByVal COLOREAR_ABAJO As Boolean, ByVal COLOREAR_ARRIBA As Boolean) As BI_FORMATOS_CONDICIONALESRow
            Dim rowBI_FORMATOS_CONDICIONALESRow As BI_FORMATOS_CONDICIONALESRow = CType(Me.NewRow, BI_FORMATOS_CONDICIONALESRow)
            Dim columnValuesArray() As Object = New Object() {ID_FORMATO_CONDICIONAL, Nothing, ID_INDICADOR, NOMBRE, POSICION, FORMULA, COLOR_FONDO, COLOR_LETRA, COLOR_MIN, COLOR_MEDIO, COLOR_MAX, TIPO_FORMATO, TIPO_ESCALA, TIPO_TOPBOTTOM, SUBTIPO_TOPBOTTOM, TIPO_INTERVALO, INTERVALO_MIN, INTERVALO_MAX, VALOR_TOPBOTTOM, VALOR_MIN, VALOR_MEDIO, VALOR_MAX, COLOREAR_ABAJO, COLOREAR_ARRIBA}
            If (Not (parentBI_OBJETOS_CONSULTARowByFK_BI_OBJETOS_CONSULTA_BI_FORMATOS_CONDICIONALES) Is Nothing) Then
                columnValuesArray(1) = parentBI_OBJETOS_CONSULTARowByFK_BI_OBJETOS_CONSULTA_BI_FORMATOS_CONDICIONALES(0)
            End If
            rowBI_FORMATOS_CONDICIONALESRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBI_FORMATOS_CONDICIONALESRow)
            Return rowBI_FORMATOS_CONDICIONALESRow
        End Function

    End Class

End Class
