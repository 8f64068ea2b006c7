Imports Sydadex.Framework.General
Imports Sydadex.Framework.Seguridad

''' <summary>
''' Wraps a SqlServerDatasetAdapter with the operations on the dsBingo repository: structure checks,
''' repository setup, session opening and closing, ID reservation, logged downloads and queries, and
''' the ID-to-GUID table. Methods given a session GUID resolve it through ObtenerIdSesion, which
''' throws for an unknown session.
''' </summary>
Public Class BingoDatasetAdapter
    ''' <summary>
    ''' Shared by every method below; its connection string is fixed in the constructor.
    ''' </summary>
    Public SqlDatasetAdapter As SqlServerDatasetAdapter

    Public Sub New(ByVal ConnString As String)
        SqlDatasetAdapter = New SqlServerDatasetAdapter(ConnString)
    End Sub

    ''' <summary>
    ''' Reports whether BI_REPOSITORIOS has no rows. When the database structure does not match
    ''' dsBingo, a failed load is swallowed and the table stays empty, so a mismatched database also
    ''' counts as empty; with a matching structure, load errors propagate.
    ''' </summary>
    Public Function EstaRepositorioVacio() As Boolean
        Dim dsRes As New dsBingo

        If EstructuraSincronizada() Then
            SqlDatasetAdapter.FillTabla(dsRes.BI_REPOSITORIOS)
        Else
            Try
                SqlDatasetAdapter.FillTabla(dsRes.BI_REPOSITORIOS)
            Catch ex As Exception
                'Estructura incorrecta.
            End Try
        End If
        Return dsRes.BI_REPOSITORIOS.Rows.Count = 0

    End Function

    Public Function EstructuraSincronizada() As Boolean
        ' The expected dataset is reset to a fresh dsBingo before every check, so the comparison
        ' always runs against a new copy of its schema.
        SqlDatasetAdapter.DataSetEsperado = New dsBingo
        Return SqlDatasetAdapter.EstructuraSincronizada
    End Function

    ''' <summary>
    ''' The database is altered only when the structure differs, but the version stamp in the
    ''' repository row is refreshed on every call.
    ''' </summary>
    Public Sub SincronizarEstructura()
        If Not EstructuraSincronizada() Then
            SqlDatasetAdapter.DataSetEsperado = New dsBingo
            SqlDatasetAdapter.SincronizarEstructura()
        End If
        ActualizarNumVersion()
    End Sub

    ''' <summary>
    ''' Writes the licence number only when exactly one repository row exists; with zero or several
    ''' rows the call does nothing and reports nothing.
    ''' </summary>
    Public Sub ActualizarNumLicencia(ByVal numLicencia As String)
        Dim dsRes As New dsBingo
        With SqlDatasetAdapter
            .FillTabla(dsRes.BI_REPOSITORIOS)
            If dsRes.BI_REPOSITORIOS.Rows.Count = 1 Then
                Dim rrepo As dsBingo.BI_REPOSITORIOSRow = CType(dsRes.BI_REPOSITORIOS.Rows(0), dsBingo.BI_REPOSITORIOSRow)
                rrepo.NUM_LICENCIA = numLicencia
                .GuardarCambios(rrepo)
            End If
        End With
    End Sub

    Public Sub ActualizarNumVersion()
        Dim dsRes As New dsBingo
        With SqlDatasetAdapter
            .FillTabla(dsRes.BI_REPOSITORIOS)
            If dsRes.BI_REPOSITORIOS.Rows.Count = 1 Then
                ' The executing assembly's version string is stored, and the row is saved only
                ' when it differs from NUM_VERSION, so repeated calls cause no writes.
                Dim strversion As String = Me.GetType.Assembly.GetName.Version.ToString
                Dim rrepo As dsBingo.BI_REPOSITORIOSRow = CType(dsRes.BI_REPOSITORIOS.Rows(0), dsBingo.BI_REPOSITORIOSRow)
                If strversion <> rrepo.NUM_VERSION Then
                    rrepo.NUM_VERSION = strversion
                    .GuardarCambios(rrepo)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Loads the built-in demo repository into an empty database whose structure already matches.
    ''' Both checks run before any data is read, so a populated or mismatched database is never
    ''' written.
    ''' </summary>
    Public Sub InicializarRepositorio()
        If Not EstaRepositorioVacio() Then
            Throw New InvalidOperationException("El repositorio no está completamente vacio.")
        End If
        If Not EstructuraSincronizada() Then
            Throw New InvalidOperationException("El repositorio no tiene la estructura adecuada.")
        End If
        ' The embedded demo repository is decrypted, decompressed and then read as dataset XML.
        Dim strXML As String = Criptografia.UnZip(Criptografia.DesencriptaBytes(Criptografia.RepoDemoEncriptado()))

        Dim strReader As New System.IO.StringReader(strXML)
        Dim dsres As New dsBingo
        dsres.ReadXml(strReader)
        ' Users and the action and query logs from the demo data are discarded so they are not
        ' saved into the new repository.
        dsres.BI_USUARIOS.Clear()
        dsres.BI_LOG_ACCIONES.Clear()
        dsres.BI_LOG_CONSULTAS.Clear()

        ' Exactly one repository row and one BI_ID row must be present; anything else is rejected
        ' without saving.
        If dsres.BI_REPOSITORIOS.Rows.Count = 1 And dsres.BI_ID.Rows.Count = 1 Then
            Dim rrepo As dsBingo.BI_REPOSITORIOSRow = CType(dsres.BI_REPOSITORIOS.Rows(0), dsBingo.BI_REPOSITORIOSRow)
            Dim rbi_id As dsBingo.BI_IDRow = CType(dsres.BI_ID.Rows(0), dsBingo.BI_IDRow)
            ' SMTP settings are blanked and simplified mode is switched off in the saved copy.
            rrepo.MODO_SIMPLIFICADO = False
            rrepo.SMTP_PASSWORD = ""
            rrepo.SMTP_SERVIDOR = ""
            rrepo.SMTP_USUARIO = ""
            rbi_id.ULTIMO_ID += 1

            SqlDatasetAdapter.GuardarCambios(rrepo)
            SqlDatasetAdapter.GuardarCambios(rbi_id)

            ' Re-reading confirms the repository row reached the database; an empty result after
            ' saving means the demo data did not fit the structure.
            If EstaRepositorioVacio() Then
                Throw New InvalidOperationException("Estructura del repositorio predeterminado incorrecta. Se ha reinicializado el repositorio, pero sigue estando vacio.")
            End If
        Else
            Throw New InvalidOperationException("El repositorio predeterminado no tiene la estructura correcta.")
        End If

    End Sub

    ''' <summary>
    ''' Reserves a block of Cantidad consecutive IDs and returns its first value. With ULTIMO_ID at
    ''' 100 and Cantidad 10, the update sets it to 110, lastID is 110, the method returns 100 and
    ''' the log names the range "De 100 a 109".
    ''' </summary>
    Public Function ObtenerID(ByVal guidSesion As String, ByVal Cantidad As Integer) As Integer
        Dim lastID As Integer
        Dim con As System.Data.SqlClient.SqlConnection = SqlDatasetAdapter.Connection
        con.Open()
        Try
            Dim c As System.Data.SqlClient.SqlCommand = con.CreateCommand
            ' Increment and read go as one batch on one command; ExecuteScalar returns the first
            ' column of the first row from the select.
            c.CommandText = String.Format("update BI_ID set ULTIMO_ID=ULTIMO_ID+{0}; select ULTIMO_ID from BI_ID;", Cantidad)

            lastID = CInt(c.ExecuteScalar)
        Finally
            con.Close()
        End Try
        ' An empty BI_ID table makes the select return no row; CInt of Nothing is 0, which is
        ' caught here.
        If lastID = 0 Then Throw New NullReferenceException("No se puede obtener una nueva clave. La tabla BI_ID está vacia.")

        Dim ds As New dsBingo
        ' Every reservation is logged as a download with zero bytes, tied to the session.
        Dim rid As dsBingo.BI_LOG_DESCARGASRow = CType(ds.BI_LOG_DESCARGAS.NewRow, dsBingo.BI_LOG_DESCARGASRow)
        rid.FECHA = Date.Now
        rid.BYTES = 0
        rid.ID_LOG_SESION = ObtenerIdSesion(guidSesion)
        rid.NOMBRE = String.Format("De {0} a {1}", lastID - Cantidad, lastID - 1)
        rid.TABLAS = ""
        rid.TIPO = String.Format("ID ({0})", Cantidad)
        ds.BI_LOG_DESCARGAS.Rows.Add(rid)
        SqlDatasetAdapter.UpdateRow(rid)
        rid.AcceptChanges()

        Return lastID - Cantidad
    End Function

    ''' <summary>
    ''' Saves one row of the named table found by its primary key value, then the session row and
    ''' the whole BI_GUIDS table from the same dataset. The table needs a primary key for Find; an
    ''' id with no row skips that save without error. ObtenerIdSesion is called only to reject an
    ''' unknown session.
    ''' </summary>
    Public Sub GuardarCambios(ByVal GuidSesion As String, ByVal ds As dsBingo, ByVal Tabla As String, ByVal id As Integer)
        ObtenerIdSesion(GuidSesion)
        Dim r As DataRow = ds.Tables(Tabla).Rows.Find(id)
        If Not r Is Nothing Then
            SqlDatasetAdapter.GuardarCambios(r)
        End If
        If ds.BI_LOG_SESIONES.Count = 1 Then
            r = ds.BI_LOG_SESIONES.Rows(0)
            SqlDatasetAdapter.GuardarCambios(r)
        End If
        SqlDatasetAdapter.GuardarCambios(ds.BI_GUIDS)
    End Sub

    Public Function AbrirSesionAnonima() As dsBingo
        Return AbrirSesion(Nothing, "", "")
    End Function

    ''' <summary>
    ''' Creates a session row and returns a new dataset holding the repository row and that session;
    ''' callers pass this dataset back to GuardarCambios and CerrarSesion.
    ''' </summary>
    Public Function AbrirSesion(ByVal http As System.Web.HttpRequest, ByVal usuario As String, ByVal version As String) As dsBingo
        Dim dsTmp As New dsBingo
        SqlDatasetAdapter.FillTabla(dsTmp.BI_REPOSITORIOS)
        If dsTmp.BI_REPOSITORIOS.Count <> 1 Then Throw New ApplicationException("El repositorio solicitado no existe")

        Dim rrepo As dsBingo.BI_REPOSITORIOSRow = CType(dsTmp.BI_REPOSITORIOS.Rows(0), dsBingo.BI_REPOSITORIOSRow)
        Dim ds As New dsBingo
        ' Copying the row into a new dataset and accepting changes leaves it Unchanged, so later
        ' saves of this dataset do not rewrite the repository.
        ds.BI_REPOSITORIOS.ImportRow(rrepo)
        ds.AcceptChanges()

        Dim r As dsBingo.BI_LOG_SESIONESRow = ds.BI_LOG_SESIONES.NewBI_LOG_SESIONESRow()

        ' Stored as an upper-case GUID string, which callers later hand back as GuidSesion.
        r.GUID_SESION = Guid.NewGuid.ToString.ToUpper
        r.FECHA = Date.Now

        If Not http Is Nothing Then 'Si la petición se ha hecho por un cliente WCF o WEB, la sesión es "nominal", con usuario y atributos identificativos
            r.USUARIO = usuario
            r.VERSION_BINGO = version
            r.USUARIO_WINDOWS = http.LogonUserIdentity.Name
            r.IP = http.UserHostAddress
            r.HOST = http.UserHostName
        Else 'Si es nula, la sesión es Anónima.
            r.USUARIO = "Sesión anónima"
        End If

        ds.BI_LOG_SESIONES.Rows.Add(r)
        ' After the insert, AcceptChanges marks the row Unchanged so a later save of this dataset
        ' sends an update rather than a second insert.
        SqlDatasetAdapter.UpdateTable(ds.BI_LOG_SESIONES)
        r.AcceptChanges()
        Return ds
    End Function

    ''' <summary>
    ''' Stamps the end time on the dataset's single session row and saves it; with no session row
    ''' nothing is written.
    ''' </summary>
    Public Sub CerrarSesion(ByVal GuidSesion As String, ByVal ds As dsBingo)
        ObtenerIdSesion(GuidSesion)
        If ds.BI_LOG_SESIONES.Count = 1 Then
            With CType(ds.BI_LOG_SESIONES.Rows(0), dsBingo.BI_LOG_SESIONESRow)
                .FECHA_FIN = Date.Now
                SqlDatasetAdapter.GuardarCambios(ds.BI_LOG_SESIONES.Rows(0))
            End With
        End If
    End Sub

    ''' <summary>
    ''' Maps a session GUID to its numeric ID. The text must parse as a GUID before it is placed in
    ''' the query, and exactly one matching session row is required; no match or several matches
    ''' throw the same error.
    ''' </summary>
    Private Function ObtenerIdSesion(ByVal GuidSesion As String) As Integer
        Dim guidValido As Guid
        If Not Guid.TryParse(GuidSesion, guidValido) Then
            Throw New ApplicationException(String.Format("Sesión {0} desconocida", GuidSesion))
        End If
        Dim strSQL As String = String.Format("SELECT ID_LOG_SESION FROM BI_LOG_SESIONES WHERE GUID_SESION='{0}'", GuidSesion)
        Dim dtSesi As DataTable = SqlDatasetAdapter.EjecutarQuery(strSQL)
        If dtSesi.Rows.Count = 1 Then
            Return CInt(dtSesi.Rows(0).Item(0))
        Else
            Throw New ApplicationException(String.Format("Sesión {0} desconocida", GuidSesion))
        End If
    End Function

    ''' <summary>
    ''' Returns the row with primary key id from tablename together with its descendant rows, and
    ''' logs the download. Child tables named in subtablas are loaded in full before the search, and
    ''' duplicate names are loaded once.
    ''' </summary>
    Public Function DownloadRegistros(ByVal GuidSesion As String, ByVal tablename As String, ByVal id As Integer, ByVal subtablas() As String) As dsBingo
        Dim idSesion As Integer = ObtenerIdSesion(GuidSesion)
        Dim fechaInicio As DateTime = Date.Now

        Dim ds As New dsBingo
        Dim dt As DataTable = ds.Tables(tablename)
        SqlDatasetAdapter.FillTabla(dt)
        Dim tablasDistintas As IEnumerable(Of String) = subtablas.Distinct
        Dim laTablasRellenadas As String = ""
        For Each tabla As String In tablasDistintas
            SqlDatasetAdapter.FillTabla(ds.Tables(tabla))
            If laTablasRellenadas <> "" Then laTablasRellenadas &= ", "
            laTablasRellenadas &= tabla
        Next

        ' Find needs the table's primary key to be a single column matching id.
        Dim r As DataRow = dt.Rows.Find(New Object() {id})

        If r Is Nothing Then
            Throw New ApplicationException("El registro solicitado no existe.")
        End If

        Dim dsTmp As dsBingo = Descendientes(ds, r)

        Dim rdesc As dsBingo.BI_LOG_DESCARGASRow = CType(dsTmp.BI_LOG_DESCARGAS.NewRow, dsBingo.BI_LOG_DESCARGASRow)
        rdesc.FECHA = fechaInicio
        ' Size is the character count of the result's XML.
        rdesc.BYTES = dsTmp.GetXml.Length
        rdesc.ID_LOG_SESION = idSesion
        If r.Table.Columns.Contains("NOMBRE") Then
            ' The log name is the NOMBRE value when the table has that column, otherwise the first
            ' column's value converted to text.
            rdesc.NOMBRE = CStr(r("NOMBRE"))
        Else
            rdesc.NOMBRE = CStr(r(0))
        End If

        rdesc.TABLAS = laTablasRellenadas
        rdesc.TIPO = dt.TableName
        ' Elapsed seconds are rounded to a whole number by CInt, so 2.6 s is logged as 3.
        rdesc.SEGUNDOS = CInt(DateTime.Now.Subtract(fechaInicio).TotalSeconds)

        dsTmp.BI_LOG_DESCARGAS.Rows.Add(rdesc)
        SqlDatasetAdapter.UpdateRow(rdesc)
        rdesc.AcceptChanges()

        Return dsTmp
    End Function

    ''' <summary>
    ''' Runs ci's query through ConexionManager and logs it with its duration and row count. The log
    ''' row is written in Finally, so a failing query is still recorded, without TIEMPO and
    ''' REGISTROS, and its exception still propagates.
    ''' </summary>
    Public Function EjecutarConsulta(ByVal GuidSesion As String, ByVal ci As ConexionInfo) As DataTable
        Dim idSesion As Integer = ObtenerIdSesion(GuidSesion)

        Dim dsTmp As New dsBingo
        Dim rconsulta As dsBingo.BI_LOG_CONSULTASRow = CType(dsTmp.BI_LOG_CONSULTAS.NewRow, dsBingo.BI_LOG_CONSULTASRow)
        rconsulta.FECHA = Date.Now
        rconsulta.SQL = ci.SQL
        rconsulta.ID_LOG_SESION = idSesion

        Dim res As DataTable
        Try
            res = ConexionManager.ExecuteQuery(ci)
            rconsulta.TIEMPO = CInt(DateTime.Now.Subtract(rconsulta.FECHA).TotalSeconds)
            rconsulta.REGISTROS = res.Rows.Count
        Finally
            dsTmp.BI_LOG_CONSULTAS.AddBI_LOG_CONSULTASRow(rconsulta)
            SqlDatasetAdapter.UpdateRow(rconsulta)
        End Try

        Return res
    End Function

    ''' <summary>
    ''' Same logging as EjecutarConsulta for a statement without results, but the session is given
    ''' as a numeric ID and is not checked here; the affected-row count is returned and not logged.
    ''' </summary>
    Public Function EjecutarCommando(ByVal idSesion As Integer, ByVal ci As ConexionInfo) As Integer
        Dim dsTmp As New dsBingo
        Dim rconsulta As dsBingo.BI_LOG_CONSULTASRow = CType(dsTmp.BI_LOG_CONSULTAS.NewRow, dsBingo.BI_LOG_CONSULTASRow)
        rconsulta.FECHA = Date.Now
        rconsulta.SQL = ci.SQL
        rconsulta.ID_LOG_SESION = idSesion
        Dim res As Integer
        Try
            res = ConexionManager.ExecuteNonQuery(ci)
        Finally
            dsTmp.BI_LOG_CONSULTAS.AddBI_LOG_CONSULTASRow(rconsulta)
            SqlDatasetAdapter.UpdateRow(rconsulta)
        End Try
        Return res
    End Function

    ''' <summary>
    ''' Copies each row returned by FilasDescendientes into the same-named table of a new dataset.
    ''' </summary>
    Private Function Descendientes(ByVal ds As dsBingo, ByVal r As DataRow) As dsBingo
        Dim dsTmp As New dsBingo
        For Each rd As DataRow In SqlDatasetAdapter.FilasDescendientes(r)
            dsTmp.Tables(rd.Table.TableName).ImportRow(rd)
        Next
        Return dsTmp
    End Function

    ''' <summary>
    ''' Keeps BI_GUIDS in step with the IDs of the data tables. Each table whose name starts with
    ''' BI_, other than logs, BI_ID and BI_GUIDS, must have a single integer primary key, and its
    ''' IDs must be unique across all those tables. Each ID gets one GUID row, created when missing,
    ''' and GUID rows for IDs that no longer exist are deleted before saving.
    ''' </summary>
    Public Function GUIDS() As dsBingo
        Dim ds As New dsBingo
        Dim dts() As DataTable = (From t As DataTable In ds.Tables Where t.TableName.StartsWith("BI_") And Not t.TableName.StartsWith("BI_LOG_") And t.TableName <> "BI_ID" And t.TableName <> "BI_GUIDS").ToArray
        SqlDatasetAdapter.FillTabla(ds.BI_GUIDS)

        Dim dictIds As New Dictionary(Of Integer, Integer)

        For Each dt As DataTable In dts
            VerificaQue((dt.PrimaryKey.Count = 1), "Tabla con clave primaria múltiple o sin PK")
            VerificaQue(dt.PrimaryKey.First.DataType Is GetType(Integer), "LA PK debe ser numérica")
            ' Only the key column is read; the table's rows are not loaded into ds.
            Dim dtIDS As DataTable = SqlDatasetAdapter.EjecutarQuery(String.Format("SELECT {0} FROM {1}", dt.PrimaryKey.First.ColumnName, dt.TableName))
            For Each rId As DataRow In dtIDS.Rows
                Dim elId As Integer = CInt(rId(0))
                ' An ID already seen in an earlier table is rejected, so these tables share one ID
                ' space; the failed check aborts the whole call before anything is saved.
                VerificaQue(Not dictIds.ContainsKey(elId), "El ID está repetido:" & elId)
                dictIds.Add(elId, elId)
                If ds.BI_GUIDS.FindByID_GUID(elId) Is Nothing Then
                    ' New rows get a fresh GUID and False in the third column.
                    ds.BI_GUIDS.AddBI_GUIDSRow(elId, Guid.NewGuid.ToString, False)
                End If
            Next
        Next

        ' Collected into a list first so rows are not deleted while the table's row collection is
        ' being enumerated.
        Dim filasSobrantes As List(Of dsBingo.BI_GUIDSRow) = (From r As dsBingo.BI_GUIDSRow In ds.BI_GUIDS.Rows Where Not dictIds.ContainsKey(r.ID_GUID)).ToList
        filasSobrantes.ForEach(Sub(r) r.Delete())

        SqlDatasetAdapter.GuardarCambios(ds.BI_GUIDS)

        Return ds
    End Function

    ''' <summary>
    ''' Throws SydadexException carrying msg when the condition is false.
    ''' </summary>
    Private Sub VerificaQue(ByVal b As Boolean, ByVal msg As String)
        If Not b Then
            Throw New SydadexException(msg)
        End If
    End Sub

End Class
