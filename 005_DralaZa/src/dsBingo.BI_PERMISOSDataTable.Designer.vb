Option Strict Off
Option Explicit On

Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BI_EXCEPCIONES_DEPENDENCIADataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_EXCEPCIONES_DEPENDENCIARow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByID_EXCEPCION_DEPENDENCIA(ByVal ID_EXCEPCION_DEPENDENCIA As Integer) As BI_EXCEPCIONES_DEPENDENCIARow
            Return CType(Me.Rows.Find(New Object() {ID_EXCEPCION_DEPENDENCIA}),BI_EXCEPCIONES_DEPENDENCIARow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BI_EXCEPCIONES_DEPENDENCIADataTable = CType(MyBase.Clone,BI_EXCEPCIONES_DEPENDENCIADataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BI_EXCEPCIONES_DEPENDENCIADataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID_EXCEPCION_DEPENDENCIA = MyBase.Columns("ID_EXCEPCION_DEPENDENCIA")
            Me.columnID_DEPENDENCIA = MyBase.Columns("ID_DEPENDENCIA")
            Me.columnID_FILTRO_CONSULTA = MyBase.Columns("ID_FILTRO_CONSULTA")
            Me.columnID_OBJETO_CONSULTA = MyBase.Columns("ID_OBJETO_CONSULTA")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID_EXCEPCION_DEPENDENCIA = New Global.System.Data.DataColumn("ID_EXCEPCION_DEPENDENCIA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_EXCEPCION_DEPENDENCIA)
            Me.columnID_DEPENDENCIA = New Global.System.Data.DataColumn("ID_DEPENDENCIA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_DEPENDENCIA)
            Me.columnID_FILTRO_CONSULTA = New Global.System.Data.DataColumn("ID_FILTRO_CONSULTA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_FILTRO_CONSULTA)
            Me.columnID_OBJETO_CONSULTA = New Global.System.Data.DataColumn("ID_OBJETO_CONSULTA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_OBJETO_CONSULTA)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID_EXCEPCION_DEPENDENCIA}, true))
            Me.columnID_EXCEPCION_DEPENDENCIA.AllowDBNull = false
            Me.columnID_EXCEPCION_DEPENDENCIA.Unique = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewBI_EXCEPCIONES_DEPENDENCIARow() As BI_EXCEPCIONES_DEPENDENCIARow
            Return CType(Me.NewRow,BI_EXCEPCIONES_DEPENDENCIARow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BI_EXCEPCIONES_DEPENDENCIARow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BI_EXCEPCIONES_DEPENDENCIARow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.BI_EXCEPCIONES_DEPENDENCIARowChangedEvent) Is Nothing) Then
                RaiseEvent BI_EXCEPCIONES_DEPENDENCIARowChanged(Me, New BI_EXCEPCIONES_DEPENDENCIARowChangeEvent(CType(e.Row,BI_EXCEPCIONES_DEPENDENCIARow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.BI_EXCEPCIONES_DEPENDENCIARowChangingEvent) Is Nothing) Then
                RaiseEvent BI_EXCEPCIONES_DEPENDENCIARowChanging(Me, New BI_EXCEPCIONES_DEPENDENCIARowChangeEvent(CType(e.Row,BI_EXCEPCIONES_DEPENDENCIARow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.BI_EXCEPCIONES_DEPENDENCIARowDeletedEvent) Is Nothing) Then
                RaiseEvent BI_EXCEPCIONES_DEPENDENCIARowDeleted(Me, New BI_EXCEPCIONES_DEPENDENCIARowChangeEvent(CType(e.Row,BI_EXCEPCIONES_DEPENDENCIARow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.BI_EXCEPCIONES_DEPENDENCIARowDeletingEvent) Is Nothing) Then
                RaiseEvent BI_EXCEPCIONES_DEPENDENCIARowDeleting(Me, New BI_EXCEPCIONES_DEPENDENCIARowChangeEvent(CType(e.Row,BI_EXCEPCIONES_DEPENDENCIARow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemoveBI_EXCEPCIONES_DEPENDENCIARow(ByVal row As BI_EXCEPCIONES_DEPENDENCIARow)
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
            attribute2.FixedValue = "BI_EXCEPCIONES_DEPENDENCIADataTable"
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
    Partial Public Class BI_PERMISOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_PERMISOSRow)
        
        Private columnID_PERMISO As Global.System.Data.DataColumn
        
        Private columnID_INFORME As Global.System.Data.DataColumn
        
        Private columnID_APLICACION As Global.System.Data.DataColumn
        
        Private columnID_OBJETO As Global.System.Data.DataColumn
        
        Private columnID_CATALOGO As Global.System.Data.DataColumn
        
        Private columnID_USUARIO As Global.System.Data.DataColumn
        
        Private columnPOSICION As Global.System.Data.DataColumn
        
        Private columnCOMENTARIO As Global.System.Data.DataColumn
        
        Private columnPERFIL_PREDETERMINADO As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "BI_PERMISOS"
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
        Public ReadOnly Property ID_PERMISOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_PERMISO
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
        Public ReadOnly Property ID_APLICACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_APLICACION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ID_OBJETOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_OBJETO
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
        Public ReadOnly Property ID_USUARIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_USUARIO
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
        Public ReadOnly Property COMENTARIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMENTARIO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property PERFIL_PREDETERMINADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPERFIL_PREDETERMINADO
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As BI_PERMISOSRow
            Get
                Return CType(Me.Rows(index),BI_PERMISOSRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_PERMISOSRowChanging As BI_PERMISOSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_PERMISOSRowChanged As BI_PERMISOSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_PERMISOSRowDeleting As BI_PERMISOSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event BI_PERMISOSRowDeleted As BI_PERMISOSRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddBI_PERMISOSRow(ByVal row As BI_PERMISOSRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddBI_PERMISOSRow(ByVal ID_PERMISO As Integer, ByVal parentBI_INFORMESRowByFK_BI_INFORMES_BI_PERMISOS As BI_INFORMESRow, ByVal parentBI_APLICACIONESRowByFK_BI_APLICACIONES_BI_PERMISOS As BI_APLICACIONESRow, ByVal parentBI_OBJETOSRowByFK_BI_OBJETOS_BI_PERMISOS As BI_OBJETOSRow, ByVal parentBI_CATALOGOSRowByFK_BI_CATALOGOS_BI_PERMISOS As BI_CATALOGOSRow, ByVal ID_USUARIO As Integer, ByVal POSICION As Integer, ByVal COMENTARIO As String, ByVal PERFIL_PREDETERMINADO As String) As BI_PERMISOSRow
            Dim rowBI_PERMISOSRow As BI_PERMISOSRow = CType(Me.NewRow,BI_PERMISOSRow)
            Dim columnValuesArray() As Object = New Object() {ID_PERMISO, Nothing, Nothing, Nothing, Nothing, ID_USUARIO, POSICION, COMENTARIO, PERFIL_PREDETERMINADO}
            If (Not (parentBI_INFORMESRowByFK_BI_INFORMES_BI_PERMISOS) Is Nothing) Then
                columnValuesArray(1) = parentBI_INFORMESRowByFK_BI_INFORMES_BI_PERMISOS(0)
            End If
            If (Not (parentBI_APLICACIONESRowByFK_BI_APLICACIONES_BI_PERMISOS) Is Nothing) Then
                columnValuesArray(2) = parentBI_APLICACIONESRowByFK_BI_APLICACIONES_BI_PERMISOS(0)
            End If
            If (Not (parentBI_OBJETOSRowByFK_BI_OBJETOS_BI_PERMISOS) Is Nothing) Then
                columnValuesArray(3) = parentBI_OBJETOSRowByFK_BI_OBJETOS_BI_PERMISOS(0)
            End If
            If (Not (parentBI_CATALOGOSRowByFK_BI_CATALOGOS_BI_PERMISOS) Is Nothing) Then
                columnValuesArray(4) = parentBI_CATALOGOSRowByFK_BI_CATALOGOS_BI_PERMISOS(0)
            End If
            rowBI_PERMISOSRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBI_PERMISOSRow)
            Return rowBI_PERMISOSRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByID_PERMISO(ByVal ID_PERMISO As Integer) As BI_PERMISOSRow
            Return CType(Me.Rows.Find(New Object() {ID_PERMISO}),BI_PERMISOSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BI_PERMISOSDataTable = CType(MyBase.Clone,BI_PERMISOSDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BI_PERMISOSDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID_PERMISO = MyBase.Columns("ID_PERMISO")
            Me.columnID_INFORME = MyBase.Columns("ID_INFORME")
            Me.columnID_APLICACION = MyBase.Columns("ID_APLICACION")
            Me.columnID_OBJETO = MyBase.Columns("ID_OBJETO")
            Me.columnID_CATALOGO = MyBase.Columns("ID_CATALOGO")
            Me.columnID_USUARIO = MyBase.Columns("ID_USUARIO")
            Me.columnPOSICION = MyBase.Columns("POSICION")
            Me.columnCOMENTARIO = MyBase.Columns("COMENTARIO")
            Me.columnPERFIL_PREDETERMINADO = MyBase.Columns("PERFIL_PREDETERMINADO")
        End Sub
        
    End Class
    
End Class
