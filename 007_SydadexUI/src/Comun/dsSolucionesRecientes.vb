Imports System.IO

Namespace Comun
    ''' <summary>
    ''' Historial de soluciones abiertas (un archivo .bi o la URL de un servidor), guardado como XML en la
    ''' carpeta de datos del usuario. AbrirUltima indica si al arrancar se abre la última.
    ''' </summary>
    Partial Friend Class dsSolucionesRecientes
        Inherits DataSet

        ''' <summary>
        ''' Set only in the constructor, through its backing field; ObtenerRow, Registrar and
        ''' AbrirUltima reach the history rows through it.
        ''' </summary>
        Public ReadOnly Property RECIENTES As RECIENTESDataTable

        Public Sub New()
            DataSetName = "dsSolucionesRecientes"
            _RECIENTES = New RECIENTESDataTable
            ' The table must be in Tables so that ReadXml fills it and WriteXml writes it out.
            Tables.Add(_RECIENTES)
        End Sub

        ''' <summary>El archivo del historial.</summary>
        Public Shared Function Archivo() As String
            Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Sydadex Classic", "SolucionesRecientes.xml")
        End Function

        ''' <summary>El historial leído del archivo; vacío si aún no existe.</summary>
        Public Shared Function Create() As dsSolucionesRecientes
            Dim ds As New dsSolucionesRecientes
            ' IgnoreSchema loads only the data that fits the RECIENTES table already defined, and
            ' AcceptChanges leaves the loaded rows unchanged. With no file, the history is simply
            ' empty.
            If File.Exists(Archivo) Then ds.ReadXml(Archivo, XmlReadMode.IgnoreSchema)
            ds.AcceptChanges()
            Return ds
        End Function

        Public Shared Sub Guardar(ByVal ds As DataSet)
            ' The folder under ApplicationData may not exist before the first save; creating it
            ' does nothing when it already exists.
            Directory.CreateDirectory(Path.GetDirectoryName(Archivo))
            ds.AcceptChanges()
            ds.WriteXml(Archivo)
        End Sub

        Public Shared Function ObtenerRow(ByVal solucion As String) As RECIENTESRow
            ' Each call reads the file again through Create. The match ignores case, so "C:\A.bi"
            ' finds a row stored as "c:\a.bi".
            Return Create.RECIENTES.Rows.Cast(Of RECIENTESRow).FirstOrDefault(Function(r) String.Equals(r.SOLUCION, solucion, StringComparison.OrdinalIgnoreCase))
        End Function

        ''' <summary>Anota (o pone al día) el acceso a una solución.</summary>
        Public Shared Sub Registrar(ByVal solucion As String, ByVal esArchivo As Boolean)
            ' When the entry exists, its row already belongs to a freshly loaded dataset, so the
            ' change is made and saved there. When it does not exist, the file is read again and a
            ' new row is added.
            Dim r = ObtenerRow(solucion)
            Dim ds As dsSolucionesRecientes
            If r Is Nothing Then
                ds = Create()
                r = CType(ds.RECIENTES.NewRow, RECIENTESRow)
                r.SOLUCION = solucion
                ds.RECIENTES.Rows.Add(r)
            Else
                ds = CType(r.Table.DataSet, dsSolucionesRecientes)
            End If
            r.ES_ARCHIVO = esArchivo
            r.ULTIMO_ACCESO = Date.Now
            ' The whole history is written, replacing the previous file.
            Guardar(ds)
        End Sub

        ''' <summary>Hay una solución anterior que abrir: la más reciente del historial, si es un archivo que existe o un servidor.</summary>
        Public Shared Function AbrirUltima() As Boolean
            ' Rows with no date read as Date.MinValue, so they sort last.
            Dim ultima = Create.RECIENTES.Rows.Cast(Of RECIENTESRow).OrderByDescending(Function(r) r.ULTIMO_ACCESO).FirstOrDefault
            ' A server entry counts as it is. A file entry counts only if the file still exists,
            ' so a deleted latest file gives False even when older entries remain.
            Return ultima IsNot Nothing AndAlso (Not ultima.ES_ARCHIVO OrElse File.Exists(ultima.SOLUCION))
        End Function

        Friend Class RECIENTESDataTable
            Inherits TypedTableBase(Of RECIENTESRow)

            Public Sub New()
                TableName = "RECIENTES"
                Columns.Add("SOLUCION", GetType(String))
                Columns.Add("ES_ARCHIVO", GetType(Boolean))
                Columns.Add("ULTIMO_ACCESO", GetType(Date))
                ' SOLUCION is the key, so it cannot be null and a duplicate key makes Rows.Add
                ' throw.
                PrimaryKey = {Columns("SOLUCION")}
            End Sub

            ''' <summary>
            ''' Together with GetRowType, this makes NewRow and ReadXml build RECIENTESRow objects,
            ''' which the casts elsewhere rely on.
            ''' </summary>
            Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
                Return New RECIENTESRow(builder)
            End Function

            Protected Overrides Function GetRowType() As Type
                Return GetType(RECIENTESRow)
            End Function
        End Class

        Friend Class RECIENTESRow
            Inherits DataRow

            Friend Sub New(ByVal rb As DataRowBuilder)
                MyBase.New(rb)
            End Sub

            Public Property SOLUCION As String
                Get
                    Return CStr(Me("SOLUCION"))
                End Get
                Set(ByVal value As String)
                    Me("SOLUCION") = value
                End Set
            End Property

            Public Property ES_ARCHIVO As Boolean
                Get
                    ' A missing value reads as False, so the entry is treated as a server.
                    Return Not IsDBNull(Me("ES_ARCHIVO")) AndAlso CBool(Me("ES_ARCHIVO"))
                End Get
                Set(ByVal value As Boolean)
                    Me("ES_ARCHIVO") = value
                End Set
            End Property

            Public Property ULTIMO_ACCESO As Date
                Get
                    If IsDBNull(Me("ULTIMO_ACCESO")) Then Return Date.MinValue
                    Return CDate(Me("ULTIMO_ACCESO"))
                End Get
                Set(ByVal value As Date)
                    Me("ULTIMO_ACCESO") = value
                End Set
            End Property
        End Class
    End Class
End Namespace
