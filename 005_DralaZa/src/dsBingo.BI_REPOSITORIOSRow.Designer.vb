Option Strict Off
Option Explicit On

Partial Public Class dsBingo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BI_LOG_ACCIONESDataTable
        Inherits Global.System.Data.TypedTableBase(Of BI_LOG_ACCIONESRow)
        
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
            attribute2.FixedValue = "BI_LOG_ACCIONESDataTable"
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
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class BI_REPOSITORIOSRow
        Inherits Global.System.Data.DataRow
        
        Private tableBI_REPOSITORIOS As BI_REPOSITORIOSDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBI_REPOSITORIOS = CType(Me.Table,BI_REPOSITORIOSDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_REPOSITORIO() As Integer
            Get
                Return CType(Me(Me.tableBI_REPOSITORIOS.ID_REPOSITORIOColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_REPOSITORIOS.ID_REPOSITORIOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_TEMA_DE_COLORES() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_REPOSITORIOS.ID_TEMA_DE_COLORESColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_TEMA_DE_COLORES' de la tabla 'BI_REPOSITORIOS' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_REPOSITORIOS.ID_TEMA_DE_COLORESColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NOMBRE() As String
            Get
                Return CType(Me(Me.tableBI_REPOSITORIOS.NOMBREColumn),String)
            End Get
            Set
                Me(Me.tableBI_REPOSITORIOS.NOMBREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NOMBRE_APLICACIONES() As String
            Get
                Return CType(Me(Me.tableBI_REPOSITORIOS.NOMBRE_APLICACIONESColumn),String)
            End Get
            Set
                Me(Me.tableBI_REPOSITORIOS.NOMBRE_APLICACIONESColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LOGO32() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tableBI_REPOSITORIOS.LOGO32Column),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'LOGO32' de la tabla 'BI_REPOSITORIOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_REPOSITORIOS.LOGO32Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LOGO48() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tableBI_REPOSITORIOS.LOGO48Column),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'LOGO48' de la tabla 'BI_REPOSITORIOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_REPOSITORIOS.LOGO48Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SMTP_SERVIDOR() As String
            Get
                Return CType(Me(Me.tableBI_REPOSITORIOS.SMTP_SERVIDORColumn),String)
            End Get
            Set
                Me(Me.tableBI_REPOSITORIOS.SMTP_SERVIDORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SMTP_AUTENTIFICACION() As Boolean
            Get
                Return CType(Me(Me.tableBI_REPOSITORIOS.SMTP_AUTENTIFICACIONColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_REPOSITORIOS.SMTP_AUTENTIFICACIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SMTP_USUARIO() As String
            Get
                Return CType(Me(Me.tableBI_REPOSITORIOS.SMTP_USUARIOColumn),String)
            End Get
            Set
                Me(Me.tableBI_REPOSITORIOS.SMTP_USUARIOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SMTP_PASSWORD() As String
            Get
                Return CType(Me(Me.tableBI_REPOSITORIOS.SMTP_PASSWORDColumn),String)
            End Get
            Set
                Me(Me.tableBI_REPOSITORIOS.SMTP_PASSWORDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NUM_LICENCIA() As String
            Get
                Return CType(Me(Me.tableBI_REPOSITORIOS.NUM_LICENCIAColumn),String)
            End Get
            Set
                Me(Me.tableBI_REPOSITORIOS.NUM_LICENCIAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NUM_VERSION() As String
            Get
                Return CType(Me(Me.tableBI_REPOSITORIOS.NUM_VERSIONColumn),String)
            End Get
            Set
                Me(Me.tableBI_REPOSITORIOS.NUM_VERSIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ACTIVAR_BETA() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableBI_REPOSITORIOS.ACTIVAR_BETAColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ACTIVAR_BETA' de la tabla 'BI_REPOSITORIOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_REPOSITORIOS.ACTIVAR_BETAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PALETA_COLORES() As String
            Get
                Return CType(Me(Me.tableBI_REPOSITORIOS.PALETA_COLORESColumn),String)
            End Get
            Set
                Me(Me.tableBI_REPOSITORIOS.PALETA_COLORESColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LOG_ACCIONES() As Boolean
            Get
                Return CType(Me(Me.tableBI_REPOSITORIOS.LOG_ACCIONESColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_REPOSITORIOS.LOG_ACCIONESColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TIMEOUT() As Integer
            Get
                Return CType(Me(Me.tableBI_REPOSITORIOS.TIMEOUTColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_REPOSITORIOS.TIMEOUTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MB_MENSAJE() As Integer
            Get
                Return CType(Me(Me.tableBI_REPOSITORIOS.MB_MENSAJEColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_REPOSITORIOS.MB_MENSAJEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CERTIFICADO_AUTOFIRMADO() As Boolean
            Get
                Return CType(Me(Me.tableBI_REPOSITORIOS.CERTIFICADO_AUTOFIRMADOColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_REPOSITORIOS.CERTIFICADO_AUTOFIRMADOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NO_GUARDAR_CUBOS_SERVIDOR() As Boolean
            Get
                Return CType(Me(Me.tableBI_REPOSITORIOS.NO_GUARDAR_CUBOS_SERVIDORColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_REPOSITORIOS.NO_GUARDAR_CUBOS_SERVIDORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MODO_SIMPLIFICADO() As Boolean
            Get
                Return CType(Me(Me.tableBI_REPOSITORIOS.MODO_SIMPLIFICADOColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_REPOSITORIOS.MODO_SIMPLIFICADOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsID_TEMA_DE_COLORESNull() As Boolean
            Return Me.IsNull(Me.tableBI_REPOSITORIOS.ID_TEMA_DE_COLORESColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetID_TEMA_DE_COLORESNull()
            Me(Me.tableBI_REPOSITORIOS.ID_TEMA_DE_COLORESColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsLOGO32Null() As Boolean
            Return Me.IsNull(Me.tableBI_REPOSITORIOS.LOGO32Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetLOGO32Null()
            Me(Me.tableBI_REPOSITORIOS.LOGO32Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsLOGO48Null() As Boolean
            Return Me.IsNull(Me.tableBI_REPOSITORIOS.LOGO48Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetLOGO48Null()
            Me(Me.tableBI_REPOSITORIOS.LOGO48Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsACTIVAR_BETANull() As Boolean
            Return Me.IsNull(Me.tableBI_REPOSITORIOS.ACTIVAR_BETAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetACTIVAR_BETANull()
            Me(Me.tableBI_REPOSITORIOS.ACTIVAR_BETAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_CATALOGOSRows() As BI_CATALOGOSRow()
            If (Me.Table.ChildRelations("FK_BI_REPOSITORIOS_BI_CATALOGOS") Is Nothing) Then
                Return New BI_CATALOGOSRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_REPOSITORIOS_BI_CATALOGOS")),BI_CATALOGOSRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_APLICACIONESRows() As BI_APLICACIONESRow()
            If (Me.Table.ChildRelations("FK_BI_REPOSITORIOS_BI_APLICACIONES") Is Nothing) Then
                Return New BI_APLICACIONESRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_REPOSITORIOS_BI_APLICACIONES")),BI_APLICACIONESRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_PLANTILLASRows() As BI_PLANTILLASRow()
            If (Me.Table.ChildRelations("FK_BI_REPOSITORIOS_BI_PLANTILLAS") Is Nothing) Then
                Return New BI_PLANTILLASRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_REPOSITORIOS_BI_PLANTILLAS")),BI_PLANTILLASRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_TECNOLOGIASRows() As BI_TECNOLOGIASRow()
            If (Me.Table.ChildRelations("FK_BI_REPOSITORIOS_BI_TECNOLOGIAS") Is Nothing) Then
                Return New BI_TECNOLOGIASRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_REPOSITORIOS_BI_TECNOLOGIAS")),BI_TECNOLOGIASRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetBI_USUARIOSRows() As BI_USUARIOSRow()
            If (Me.Table.ChildRelations("FK_BI_REPOSITORIOS_BI_USUARIOS") Is Nothing) Then
                Return New BI_USUARIOSRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_BI_REPOSITORIOS_BI_USUARIOS")),BI_USUARIOSRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class BI_USUARIOSRow
        Inherits Global.System.Data.DataRow
        
        Private tableBI_USUARIOS As BI_USUARIOSDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBI_USUARIOS = CType(Me.Table,BI_USUARIOSDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_USUARIO() As Integer
            Get
                Return CType(Me(Me.tableBI_USUARIOS.ID_USUARIOColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_USUARIOS.ID_USUARIOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_REPOSITORIO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_USUARIOS.ID_REPOSITORIOColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_REPOSITORIO' de la tabla 'BI_USUARIOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_USUARIOS.ID_REPOSITORIOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_APLICACION_PREDETERMINADA() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_USUARIOS.ID_APLICACION_PREDETERMINADAColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_APLICACION_PREDETERMINADA' de la tabla 'BI_USUARIOS'"& _ 
                            " es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_USUARIOS.ID_APLICACION_PREDETERMINADAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID_USUARIO_PRINCIPAL() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBI_USUARIOS.ID_USUARIO_PRINCIPALColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID_USUARIO_PRINCIPAL' de la tabla 'BI_USUARIOS' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableBI_USUARIOS.ID_USUARIO_PRINCIPALColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NOMBRE() As String
            Get
                Return CType(Me(Me.tableBI_USUARIOS.NOMBREColumn),String)
            End Get
            Set
                Me(Me.tableBI_USUARIOS.NOMBREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property POSICION() As Integer
            Get
                Return CType(Me(Me.tableBI_USUARIOS.POSICIONColumn),Integer)
            End Get
            Set
                Me(Me.tableBI_USUARIOS.POSICIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DESCRIPCION() As String
            Get
                Return CType(Me(Me.tableBI_USUARIOS.DESCRIPCIONColumn),String)
            End Get
            Set
                Me(Me.tableBI_USUARIOS.DESCRIPCIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ES_AUTENTIFICACION_WINDOWS() As Boolean
            Get
                Return CType(Me(Me.tableBI_USUARIOS.ES_AUTENTIFICACION_WINDOWSColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_USUARIOS.ES_AUTENTIFICACION_WINDOWSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ES_GRUPO_DIRECTORIO() As Boolean
            Get
                Return CType(Me(Me.tableBI_USUARIOS.ES_GRUPO_DIRECTORIOColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_USUARIOS.ES_GRUPO_DIRECTORIOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PATH() As String
            Get
                Return CType(Me(Me.tableBI_USUARIOS.PATHColumn),String)
            End Get
            Set
                Me(Me.tableBI_USUARIOS.PATHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TIPO_USUARIO() As String
            Get
                Return CType(Me(Me.tableBI_USUARIOS.TIPO_USUARIOColumn),String)
            End Get
            Set
                Me(Me.tableBI_USUARIOS.TIPO_USUARIOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PASSWORD() As String
            Get
                Return CType(Me(Me.tableBI_USUARIOS.PASSWORDColumn),String)
            End Get
            Set
                Me(Me.tableBI_USUARIOS.PASSWORDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ACTIVO() As Boolean
            Get
                Return CType(Me(Me.tableBI_USUARIOS.ACTIVOColumn),Boolean)
            End Get
            Set
                Me(Me.tableBI_USUARIOS.ACTIVOColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
