' Stand-in for the product's WCF service (Sydadex.svc), which is not in the tree. It serves the operations of
' 009's contract ISydadexService that the desktop client calls, as 005's server-side data layer
' (BingoDatasetAdapter over SqlServerDatasetAdapter) does them on SQL Server, here on one dsBingo kept in a
' local .bi file (009's Repo.GuardaDataset/LeeDataset). Queries and connection tests go through 005's Conexion.
Imports System.IO
Imports System.ServiceModel
Imports Sydadex.BI.Repositorio
Imports Sydadex.BI.SydadexService

<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single)>
Public Class ServicioSydadex
    Implements ISydadexService

    Private ReadOnly _Fichero As String
    Private ReadOnly _Ds As dsBingo

    ''' <summary>
    ''' Reads the repository file. The first start creates it as a new solution whose one user is the account
    ''' that starts the server, as administrator; BI_ID then holds the next free id, as
    ''' BingoDatasetAdapter.InicializarRepositorio leaves it.
    ''' </summary>
    Public Sub New(ByVal fichero As String)
        _Fichero = fichero
        If Not File.Exists(fichero) Then
            Dim solucion = Repo.NuevaSolucionEnBlanco()
            Dim administrador = solucion.Usuarios.NuevoUsuario()
            administrador.Nombre = Global.System.Security.Principal.WindowsIdentity.GetCurrent.Name
            administrador.TipoUsuario = TiposUsuario.Administrador
            solucion.Ds.BI_ID(0).ULTIMO_ID += 1
            Repo.GuardaDataset(solucion.Ds, fichero)
        End If
        _Ds = Repo.LeeDataset(fichero)
    End Sub

    Private Sub Guardar()
        _Ds.AcceptChanges()
        Repo.GuardaDataset(_Ds, _Fichero)
    End Sub

    Private Function Sesion(ByVal guidSesion As String) As dsBingo.BI_LOG_SESIONESRow
        Dim r = _Ds.BI_LOG_SESIONES.FirstOrDefault(Function(s) s.GUID_SESION = guidSesion)
        If r Is Nothing Then Throw New ApplicationException(String.Format("Sesión {0} desconocida", guidSesion))
        Return r
    End Function

    Private Function NuevaDescarga(ByVal sesion As dsBingo.BI_LOG_SESIONESRow, ByVal nombre As String, ByVal tipo As String, ByVal tablas As String, ByVal bytes As Integer, ByVal inicio As Date) As dsBingo.BI_LOG_DESCARGASRow
        Dim r = _Ds.BI_LOG_DESCARGAS.NewBI_LOG_DESCARGASRow
        r.ID_LOG_SESION = sesion.ID_LOG_SESION
        r.NOMBRE = nombre
        r.TIPO = tipo
        r.TABLAS = tablas
        r.BYTES = bytes
        r.FECHA = inicio
        r.SEGUNDOS = CInt(Date.Now.Subtract(inicio).TotalSeconds)
        _Ds.BI_LOG_DESCARGAS.AddBI_LOG_DESCARGASRow(r)
        Return r
    End Function

    ''' <summary>A new session: the repository without its logs, and the session's row, the only one the client gets.</summary>
    Public Function AbrirSesion(ByVal request As AbrirSesionRequest) As AbrirSesionResponse Implements ISydadexService.AbrirSesion
        Dim r = _Ds.BI_LOG_SESIONES.NewBI_LOG_SESIONESRow
        r.GUID_SESION = Guid.NewGuid.ToString.ToUpper
        r.FECHA = Date.Now
        r.USUARIO = request.usuario
        r.VERSION_BINGO = request.version
        _Ds.BI_LOG_SESIONES.AddBI_LOG_SESIONESRow(r)
        Guardar()

        Dim ds = CType(_Ds.Copy, dsBingo)
        ds.EnforceConstraints = False
        For Each t In ds.Tables.Cast(Of DataTable).Where(Function(x) x.TableName.StartsWith("BI_LOG_"))
            t.Clear()
        Next
        ds.BI_LOG_SESIONES.ImportRow(r)
        ds.AcceptChanges()
        Return New AbrirSesionResponse With {.AbrirSesionResult = ds}
    End Function

    ''' <summary>The rows below the row id of tablename, among the tables tablename and subtablas, as BingoDatasetAdapter.DownloadRegistros.</summary>
    Public Function DownloadRegistros(ByVal request As DownloadRegistrosRequest) As DownloadRegistrosResponse Implements ISydadexService.DownloadRegistros
        Dim sesion = Me.Sesion(request.GuidSesion)
        Dim inicio = Date.Now
        Dim tablas = request.subtablas.Distinct.ToArray
        Dim ds As New dsBingo
        For Each t In tablas.Concat({request.tablename})
            ds.Tables(t).Merge(_Ds.Tables(t))
        Next
        Dim r = ds.Tables(request.tablename).Rows.Find(request.id)
        If r Is Nothing Then Throw New ApplicationException("El registro solicitado no existe.")

        Dim resultado As New dsBingo
        For Each rd In Descendientes(r)
            resultado.Tables(rd.Table.TableName).ImportRow(rd)
        Next
        Dim nombre = CStr(If(r.Table.Columns.Contains("NOMBRE"), r("NOMBRE"), r(0)))
        resultado.BI_LOG_DESCARGAS.ImportRow(NuevaDescarga(sesion, nombre, request.tablename, String.Join(", ", tablas), resultado.GetXml.Length, inicio))
        Guardar()
        resultado.AcceptChanges()
        Return New DownloadRegistrosResponse With {.DownloadRegistrosResult = resultado}
    End Function

    ''' <summary>Depth-first: each child row followed by its own descendants.</summary>
    Private Shared Function Descendientes(ByVal r As DataRow) As IEnumerable(Of DataRow)
        Return r.Table.ChildRelations.Cast(Of DataRelation).SelectMany(Function(rel) r.GetChildRows(rel)).
            SelectMany(Function(h) {h}.Concat(Descendientes(h)))
    End Function

    ''' <summary>Saves the changes below the row id of Tabla, the session's row and BI_GUIDS, as BingoDatasetAdapter.GuardarCambios.</summary>
    Public Function GuardarCambios(ByVal request As GuardarCambiosRequest) As GuardarCambiosResponse Implements ISydadexService.GuardarCambios
        Dim respuesta As New RespuestaWeb
        Try
            Sesion(request.GuidSesion)
            Dim t = request.ds.Tables(request.Tabla)
            Dim guardada = _Ds.Tables(request.Tabla).Rows.Find(request.id)
            ' With only deletions below it, the client's changes lack the row: it is taken from the repository.
            If t.Rows.Find(request.id) Is Nothing AndAlso guardada IsNot Nothing Then t.ImportRow(guardada)
            Dim r As DataRow = t.Rows.Find(request.id)
            If r IsNot Nothing Then GuardarCascada(r)
            If request.ds.BI_LOG_SESIONES.Count = 1 Then GuardarCascada(request.ds.BI_LOG_SESIONES(0))
            For Each g As DataRow In request.ds.BI_GUIDS.Rows
                GuardarCascada(g)
            Next
            Guardar()
        Catch ex As Exception
            _Ds.RejectChanges()
            respuesta.TieneError = True
            respuesta.TextoError = ex.Message
        End Try
        Return New GuardarCambiosResponse With {.GuardarCambiosResult = respuesta}
    End Function

    ''' <summary>
    ''' SqlServerDatasetAdapter.GuardarCambios's cascade: an added or modified row before its children, a deleted
    ''' one after them; deleted children are found through their original values.
    ''' </summary>
    Private Sub GuardarCascada(ByVal r As DataRow)
        If r.RowState = DataRowState.Added OrElse r.RowState = DataRowState.Modified Then Aplicar(r)
        For Each rel As DataRelation In r.Table.ChildRelations
            If r.RowState <> DataRowState.Deleted Then
                For Each h In r.GetChildRows(rel)
                    GuardarCascada(h)
                Next
            End If
            If r.HasVersion(DataRowVersion.Original) Then
                For Each h In r.GetChildRows(rel, DataRowVersion.Original).Where(Function(x) x.RowState = DataRowState.Deleted)
                    GuardarCascada(h)
                Next
            End If
        Next
        If r.RowState = DataRowState.Deleted Then Aplicar(r)
    End Sub

    ''' <summary>One changed row into the stored table, keyed by its first column; an added row with an identity key takes the next one.</summary>
    Private Sub Aplicar(ByVal r As DataRow)
        Dim t = _Ds.Tables(r.Table.TableName)
        If r.RowState = DataRowState.Deleted Then
            t.Rows.Find(r(0, DataRowVersion.Original))?.Delete()
        ElseIf r.RowState = DataRowState.Added AndAlso t.Columns(0).AutoIncrement Then
            Dim valores = r.ItemArray
            valores(0) = Nothing
            t.Rows.Add(valores)
        Else
            t.LoadDataRow(r.ItemArray, False)
        End If
    End Sub

    ''' <summary>Ends the session and saves its own changes (its BI_LOG_ACCIONES), as BingoDatasetAdapter.CerrarSesion.</summary>
    Public Function CerrarSesion(ByVal request As CerrarSesionRequest) As CerrarSesionResponse Implements ISydadexService.CerrarSesion
        Dim sesion = Me.Sesion(request.GuidSesion)
        If request.ds IsNot Nothing AndAlso request.ds.BI_LOG_SESIONES.Count = 1 Then GuardarCascada(request.ds.BI_LOG_SESIONES(0))
        sesion.FECHA_FIN = Date.Now
        Guardar()
        Return New CerrarSesionResponse
    End Function

    ''' <summary>The first of Cantidad new ids, as BingoDatasetAdapter.ObtenerID.</summary>
    Public Function NuevoID(ByVal request As NuevoIDRequest) As NuevoIDResponse Implements ISydadexService.NuevoID
        Dim sesion = Me.Sesion(request.GuidSesion)
        Dim r = _Ds.BI_ID(0)
        r.ULTIMO_ID += request.Cantidad
        Dim primero = r.ULTIMO_ID - request.Cantidad
        NuevaDescarga(sesion, String.Format("De {0} a {1}", primero, r.ULTIMO_ID - 1), String.Format("ID ({0})", request.Cantidad), "", 0, Date.Now)
        Guardar()
        Return New NuevoIDResponse With {.NuevoIDResult = primero}
    End Function

    ''' <summary>A GUID for the key of each row of the repository's tables, as BingoDatasetAdapter.GUIDS.</summary>
    Private Function GUIDS(ByVal request As GUIDSRequest) As GUIDSResponse Implements ISydadexService.GUIDS
        Dim tablas = _Ds.Tables.Cast(Of DataTable).Where(Function(t) t.TableName.StartsWith("BI_") AndAlso Not t.TableName.StartsWith("BI_LOG_") AndAlso t.TableName <> "BI_ID" AndAlso t.TableName <> "BI_GUIDS")
        Dim ids = New HashSet(Of Integer)(tablas.SelectMany(Function(t) t.Rows.Cast(Of DataRow).Select(Function(r) CInt(r(t.PrimaryKey(0))))))
        For Each id In ids.Where(Function(i) _Ds.BI_GUIDS.FindByID_GUID(i) Is Nothing).ToList
            _Ds.BI_GUIDS.AddBI_GUIDSRow(id, Guid.NewGuid.ToString, False)
        Next
        For Each g In _Ds.BI_GUIDS.Where(Function(x) Not ids.Contains(x.ID_GUID)).ToList
            g.Delete()
        Next
        Guardar()
        Dim ds As New dsBingo
        ds.BI_GUIDS.Merge(_Ds.BI_GUIDS)
        Return New GUIDSResponse With {.GUIDSResult = ds}
    End Function

    ''' <summary>Runs the client's SQL through 005's ConexionManager and logs it, as BingoDatasetAdapter.EjecutarConsulta.</summary>
    Public Function ZipConsulta(ByVal request As ZipConsultaRequest) As ZipConsultaResponse Implements ISydadexService.ZipConsulta
        Dim respuesta As New RespuestaWeb
        Dim r = _Ds.BI_LOG_CONSULTAS.NewBI_LOG_CONSULTASRow
        Try
            r.ID_LOG_SESION = Sesion(request.GuidSesion).ID_LOG_SESION
            r.FECHA = Date.Now
            r.SQL = request.ci.SQL
            Try
                respuesta.Tabla = DralaZa.ConexionManager.ExecuteQuery(request.ci)
                r.TIEMPO = CInt(Date.Now.Subtract(r.FECHA).TotalSeconds)
                r.REGISTROS = respuesta.Tabla.Rows.Count
            Finally
                ' A query that fails is logged too, without its time and rows.
                _Ds.BI_LOG_CONSULTAS.AddBI_LOG_CONSULTASRow(r)
                Guardar()
            End Try
        Catch ex As Exception
            respuesta.TieneError = True
            respuesta.TextoError = ex.Message
        End Try
        Return New ZipConsultaResponse With {.ZipConsultaResult = respuesta}
    End Function

    Private Function TestConexion(ByVal request As TestConexionRequest) As TestConexionResponse Implements ISydadexService.TestConexion
        Dim respuesta As New RespuestaWeb
        Try
            DralaZa.Conexion.Create(request.c).TestConexion()
        Catch ex As Exception
            respuesta.TieneError = True
            respuesta.TextoError = ex.Message
        End Try
        Return New TestConexionResponse With {.TestConexionResult = respuesta}
    End Function

    ''' <summary>The caller's identity; with no security (this machine only) it is anonymous.</summary>
    Public Function UsuarioAutentificado(ByVal request As UsuarioAutentificadoRequest) As UsuarioAutentificadoResponse Implements ISydadexService.UsuarioAutentificado
        Dim contexto = ServiceSecurityContext.Current
        Return New UsuarioAutentificadoResponse With {.UsuarioAutentificadoResult = If(contexto Is Nothing, "", contexto.PrimaryIdentity.Name)}
    End Function

    ''' <summary>No sign-in is rebuilt: every caller may open a session, and the client checks its own user in the repository.</summary>
    Public Function UsuarioAutorizado() As Boolean Implements ISydadexService.UsuarioAutorizado
        Return True
    End Function

    ' Operations that the client never calls.
    Public Function ComprobarConexion(ByVal request As ComprobarConexionRequest) As ComprobarConexionResponse Implements ISydadexService.ComprobarConexion
        Throw New NotSupportedException("ComprobarConexion")
    End Function

    Public Function Version(ByVal request As VersionRequest) As VersionResponse Implements ISydadexService.Version
        Throw New NotSupportedException("Version")
    End Function

    Public Function VerificarDescargaRepo(ByVal request As VerificarDescargaRepoRequest) As VerificarDescargaRepoResponse Implements ISydadexService.VerificarDescargaRepo
        Throw New NotSupportedException("VerificarDescargaRepo")
    End Function

    Public Function LocalPath(ByVal request As LocalPathRequest) As LocalPathResponse Implements ISydadexService.LocalPath
        Throw New NotSupportedException("LocalPath")
    End Function

    Public Function EjecutarTareasProgramadas(ByVal request As EjecutarTareasProgramadasRequest) As EjecutarTareasProgramadasResponse Implements ISydadexService.EjecutarTareasProgramadas
        Throw New NotSupportedException("EjecutarTareasProgramadas")
    End Function

    ''' <summary>
    ''' The view BIV_ESTADO_PLANIFICACIONES over the schedules of the session's user: each one's last and next
    ''' refresh, as the repository keeps them, and its state. The stand-in runs no scheduled refreshes itself.
    ''' </summary>
    Private Function EstadoPlanificaciones(ByVal request As EstadoPlanificacionesRequest) As EstadoPlanificacionesResponse Implements ISydadexService.EstadoPlanificaciones
        Dim sesion = _Ds.BI_LOG_SESIONES.FindByID_LOG_SESION(request.sesion)
        If sesion Is Nothing Then Throw New ApplicationException(String.Format("Sesión {0} desconocida", request.sesion))
        Dim ds As New dsPlanificaciones
        For Each p In _Ds.BI_PLANIFICACIONES.Where(Function(x) String.Equals(x.BI_USUARIOSRow?.NOMBRE, sesion.USUARIO, StringComparison.OrdinalIgnoreCase))
            Dim r = ds.BIV_ESTADO_PLANIFICACIONES.NewBIV_ESTADO_PLANIFICACIONESRow
            r.ID_PLANIFICACION = p.ID_PLANIFICACION
            r.ID_USUARIO = p.ID_USUARIO
            r.NOMBRE = p.NOMBRE
            r("FRECUENCIA") = p("FRECUENCIA")
            r("FECHA_ULTIMA_ACTUALIZACION") = p("FECHA_FIN_ULTIMA_ACTUALIZACION")
            r("OK_ULTIMA_ACTUALIZACION") = p("OK_ULTIMA_ACTUALIZACION")
            r("FECHA_PROXIMA_ACTUALIZACION") = p("FECHA_PROXIMA_ACTUALIZACION")
            r.ESTADO = If(Not p.IsNull("ACTUALIZACION_EN_MARCHA") AndAlso p.ACTUALIZACION_EN_MARCHA, "En marcha", If(Not p.IsNull("ACTIVA") AndAlso p.ACTIVA, "Activa", "Inactiva"))
            ds.BIV_ESTADO_PLANIFICACIONES.AddBIV_ESTADO_PLANIFICACIONESRow(r)
        Next
        Return New EstadoPlanificacionesResponse With {.EstadoPlanificacionesResult = ds}
    End Function

End Class
