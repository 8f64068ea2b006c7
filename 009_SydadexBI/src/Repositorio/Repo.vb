Imports System.IO
Imports Sydadex.BI.Core
Imports Sydadex.BI.SydadexService
Imports Sydadex.Framework.Seguridad

Namespace Repositorio
    ''' <summary>
    ''' The root of a solution: one dsBingo, either downloaded from the server (ManagerServicioBingo) or read
    ''' from a local .bi file, with its catalogs, applications, resources and users as children.
    ''' </summary>
    <AttMetaClase(TiposBase.Repo)>
    Public Class Repo
        Inherits ClaseBase

        Private _Ds As dsBingo
        Private _Manager As ManagerServicioBingo
        Private _DicElementos As Dictionary(Of Integer, ClaseBase)
        Private _Elementos As List(Of ClaseBase)
        Private _Congeladas As HashSet(Of DataRow)
        Private _Sorter As BingoBaseSorter

        Public ReadOnly Property Catalogos As Global.Sydadex.BI.Catalogos.Catalogos
        Public ReadOnly Property Aplicaciones As Global.Sydadex.BI.Aplicaciones.Aplicaciones
        Public ReadOnly Property Recursos As Global.Sydadex.BI.Recursos.Recursos
        Public ReadOnly Property Seguridad As Seguridad

        Public Property FileNameLocal As String
        Public Property RecienCreado As Boolean
        Public Property EsExcel As Boolean
        Public Property LogComunicaciones As New Framework.Reflection.Log

        ''' <summary>Each element of the solution as it is made, so that the UI (UIRepo) attaches its presenter.</summary>
        Public Event ElementoInicializado As EventHandler(Of SydadexBaseEventArgs)
        Public Event IniciaEjecucion As EventHandler(Of SydadexAccionEventArgs)
        Public Event FinalizaEjecucion As EventHandler(Of SydadexAccionEventArgs)

#Region "Construcción"

        ''' <summary>A repository downloaded from the server through the WCF service.</summary>
        Public Sub New(ByVal manager As ManagerServicioBingo, ByVal ws As SydadexServiceClient, ByVal ds As dsBingo)
            Me.New(ds, manager)
            _UsuarioConectado = Usuarios.BuscarUsuario(NombreUsuarioConectado)
        End Sub

        Private Sub New(ByVal ds As dsBingo, ByVal manager As ManagerServicioBingo)
            MyBase.New(Nothing)
            _Ds = ds
            _Manager = manager
            SetDataRow(ds.BI_REPOSITORIOS(0))
            _Catalogos = New Global.Sydadex.BI.Catalogos.Catalogos(Me)
            _Aplicaciones = New Global.Sydadex.BI.Aplicaciones.Aplicaciones(Me)
            _Recursos = New Global.Sydadex.BI.Recursos.Recursos(Me)
            _Seguridad = New Seguridad(Me)
        End Sub

        ''' <summary>
        ''' The technologies a new solution offers for its first server: name, provider and the connection-string
        ''' template (Bngml over the server's SERVIDOR, DATABASE, TIPO_AUTENTIFICACION, USUARIO and PASSWORD).
        ''' </summary>
        Private Shared ReadOnly TecnologiasPredeterminadas As String()() = {
            New String() {"SQL Server", Global.Sydadex.BI.Recursos.TiposProveedor.SqlClient.ToString,
                "Data Source=[[SERVIDOR]];Initial Catalog=[[DATABASE]];¿¿TIPO_AUTENTIFICACION='Windows'??Integrated Security=True|?¿¿TIPO_AUTENTIFICACION!='Windows'??User ID=[[USUARIO]];Password=[[PASSWORD]]|?"},
            New String() {"ODBC", Global.Sydadex.BI.Recursos.TiposProveedor.ODBC.ToString,
                "DSN=[[SERVIDOR]];¿¿DATABASE!=''??Database=[[DATABASE]];|?¿¿TIPO_AUTENTIFICACION!='Windows'??UID=[[USUARIO]];PWD=[[PASSWORD]]|?"}}

        ''' <summary>A new solution with its repository row and the default technologies, not yet saved.</summary>
        Public Shared Function NuevaSolucionEnBlanco() As Repo
            Dim ds As New dsBingo
            ds.BI_ID.AddBI_IDRow(1)
            Dim r = ds.BI_REPOSITORIOS.NewBI_REPOSITORIOSRow
            r.ID_REPOSITORIO = 1
            r.NOMBRE = "Nueva solución"
            ds.BI_REPOSITORIOS.AddBI_REPOSITORIOSRow(r)
            Dim repo As New Repo(ds, Nothing)
            For Each t In TecnologiasPredeterminadas
                Dim tecnologia = repo.Tecnologias.NuevaTecnologia()
                tecnologia.Nombre = t(0)
                tecnologia.TipoProveedor = CType([Enum].Parse(GetType(Global.Sydadex.BI.Recursos.TiposProveedor), t(1)), Global.Sydadex.BI.Recursos.TiposProveedor)
                tecnologia.ConnectionString = t(2)
            Next
            ds.AcceptChanges()
            Return repo
        End Function

        ''' <summary>A new, unsaved solution made from the demo repository that ships with the framework.</summary>
        Public Shared Function NuevaSolucionLaBiblio() As Repo
            Return New Repo(DesencriptaDataset(Criptografia.RepoDemoEncriptado()), Nothing)
        End Function

        Public Shared Function AbrirRepoLocal(ByVal fileName As String) As Repo
            Return New Repo(LeeDataset(fileName), Nothing) With {.FileNameLocal = fileName}
        End Function

        Public Shared Function AbrirRepoLocal(ByVal fi As FileInfo) As Repo
            Return AbrirRepoLocal(fi.FullName)
        End Function

        ''' <summary>A .bi file holds the DataSet's XML, zipped and encrypted with 001's Criptografia, as text.</summary>
        Public Shared Sub GuardaDataset(ByVal ds As DataSet, ByVal fileName As String)
            Using sw As New StringWriter
                ds.WriteXml(sw)
                File.WriteAllText(fileName, Criptografia.EncriptaBytes(Criptografia.Zip(sw.ToString)))
            End Using
        End Sub

        Public Shared Function LeeDataset(ByVal fileName As String) As dsBingo
            Return DesencriptaDataset(File.ReadAllText(fileName))
        End Function

        Private Shared Function DesencriptaDataset(ByVal texto As String) As dsBingo
            Dim ds As New dsBingo
            ds.EnforceConstraints = False
            Using sr As New StringReader(Criptografia.UnZip(Criptografia.DesencriptaBytes(texto)))
                ds.ReadXml(sr)
            End Using
            ds.AcceptChanges()
            ds.EnforceConstraints = True
            Return ds
        End Function

#End Region

#Region "Datos"

        Public Function Ds() As dsBingo
            Return _Ds
        End Function

        Public Function EsLocal() As Boolean
            Return _Manager Is Nothing
        End Function

        Public Function UbicacionSolucion() As String
            Return If(EsLocal(), FileNameLocal, _Manager.ServidorWeb.AbsoluteUri)
        End Function

        Public Function SolucionSinNombre() As Boolean
            Return EsLocal() AndAlso String.IsNullOrEmpty(FileNameLocal)
        End Function

        Private Function RepoRow() As dsBingo.BI_REPOSITORIOSRow
            Return CType(DataRow(), dsBingo.BI_REPOSITORIOSRow)
        End Function

        Private Function GuidSesion() As String
            Return If(Ds.BI_LOG_SESIONES.Count = 0, Nothing, Ds.BI_LOG_SESIONES(0).GUID_SESION)
        End Function

        Private Function Servicio() As SydadexServiceClient
            Return _Manager.BingoWebService
        End Function

        ''' <summary>The next free id: locally from BI_ID, on the server through the service.</summary>
        Public Function NuevoId() As Integer
            If EsLocal() Then
                Dim r = Ds.BI_ID(0)
                r.ULTIMO_ID += 1
                Return r.ULTIMO_ID
            End If
            Return Servicio.NuevoID(GuidSesion, 1)
        End Function

        ''' <summary>t and every table above it through the DataSet's relations; the set keeps the self-relations from looping.</summary>
        Public Function TablasPadreDe(ByVal t As DataTable) As IEnumerable(Of DataTable)
            Dim tablas As New HashSet(Of DataTable) From {t}
            Dim pendientes As New Queue(Of DataTable)(tablas)
            Do While pendientes.Count > 0
                For Each r As DataRelation In pendientes.Dequeue.ParentRelations
                    If tablas.Add(r.ParentTable) Then pendientes.Enqueue(r.ParentTable)
                Next
            Loop
            Return tablas
        End Function

        Public Function BingoBaseSorter() As BingoBaseSorter
            If _Sorter Is Nothing Then _Sorter = New BingoBaseSorter
            Return _Sorter
        End Function

        Public Function DicElementos() As Dictionary(Of Integer, ClaseBase)
            If _DicElementos Is Nothing Then _DicElementos = New Dictionary(Of Integer, ClaseBase)
            Return _DicElementos
        End Function

        ''' <summary>Every element made so far, the repository first; the UI reads it to attach presenters to those made before it.</summary>
        Public Function ListaElementos() As IEnumerable(Of ClaseBase)
            If _Elementos Is Nothing Then _Elementos = New List(Of ClaseBase)
            Return _Elementos
        End Function

        ''' <summary>Registers each new element, by its id when it has a row, and hands it to the UI.</summary>
        Public Sub InicializarElemento(ByVal b As ClaseBase)
            CType(ListaElementos(), List(Of ClaseBase)).Add(b)
            If b.DataRow IsNot Nothing Then DicElementos()(b.Id) = b
            RaiseEvent ElementoInicializado(Me, SydadexBaseEventArgs.Create(b))
        End Sub

        ''' <summary>Gives every row of every table a GUID in BI_GUIDS, so elements can be found again in another repository.</summary>
        Public Sub ActualizaGuids()
            If Not EsLocal() Then Ds.BI_GUIDS.Merge(Servicio.GUIDS(GuidSesion).BI_GUIDS)
            For Each t As DataTable In Ds.Tables
                If t.PrimaryKey.Length = 1 AndAlso t.PrimaryKey(0).DataType Is GetType(Integer) AndAlso t IsNot Ds.BI_GUIDS Then
                    For Each r As DataRow In t.Select()
                        Dim id = CInt(r(t.PrimaryKey(0)))
                        If Ds.BI_GUIDS.FindByID_GUID(id) Is Nothing Then
                            Dim g = Ds.BI_GUIDS.NewBI_GUIDSRow
                            g.ID_GUID = id
                            g.GUID = System.Guid.NewGuid.ToString
                            g.BORRADO = False
                            Ds.BI_GUIDS.AddBI_GUIDSRow(g)
                        End If
                    Next
                End If
            Next
        End Sub

        Public Function Guid(ByVal id As Integer) As String
            If Ds.BI_GUIDS.FindByID_GUID(id) Is Nothing Then ActualizaGuids()
            Return Ds.BI_GUIDS.FindByID_GUID(id)?.GUID
        End Function

        Public Function RowsConCambios(ByVal r As DataRow) As List(Of DataRow)
            Dim l As New List(Of DataRow)
            If r Is Nothing Then Return l
            For Each rel As DataRelation In r.Table.ChildRelations
                For Each h As DataRow In r.GetChildRows(rel)
                    If TieneCambios(h) Then l.Add(h)
                    l.AddRange(RowsConCambios(h))
                Next
            Next
            Return l
        End Function

        ''' <summary>Row r is added or deleted, or a value differs from the original one: a value written back as it was is no change.</summary>
        Public Shared Function TieneCambios(ByVal r As DataRow) As Boolean
            If r.RowState <> DataRowState.Modified Then Return r.RowState <> DataRowState.Unchanged
            Return r.Table.Columns.Cast(Of DataColumn).Any(Function(c) Not Equals(r(c, DataRowVersion.Original), r(c)))
        End Function

#End Region

#Region "Congelación"

        Private Function Congeladas() As HashSet(Of DataRow)
            If _Congeladas Is Nothing Then _Congeladas = New HashSet(Of DataRow)
            Return _Congeladas
        End Function

        Public Function EstaCongelada(ByVal r As DataRow) As Boolean
            Return Congeladas.Contains(r)
        End Function

        Public Sub Congelar(ByVal r As DataRow)
            Congeladas.Add(r)
        End Sub

        Public Sub Descongelar(ByVal r As DataRow)
            Congeladas.Remove(r)
        End Sub

#End Region

#Region "Propiedades de la solución"

        ''' <summary>A setting of the repository row; a null column reads as the type's default.</summary>
        Private Function Valor(Of T)(ByVal columna As String) As T
            Return If(RepoRow.IsNull(columna), Nothing, CType(RepoRow(columna), T))
        End Function

        Public Property PaletaColores As TipoPaletasColores
            Get
                Dim p = Valor(Of String)("PALETA_COLORES")
                Return If([Enum].GetNames(GetType(TipoPaletasColores)).Contains(p), CType([Enum].Parse(GetType(TipoPaletasColores), p), TipoPaletasColores), TipoPaletasColores.Azul)
            End Get
            Set(value As TipoPaletasColores)
                RepoRow.PALETA_COLORES = value.ToString
            End Set
        End Property

        Public Property ActivarBeta As Boolean
            Get
                Return Valor(Of Boolean)("ACTIVAR_BETA")
            End Get
            Set(value As Boolean)
                RepoRow.ACTIVAR_BETA = value
            End Set
        End Property

        Public Property LogAcciones As Boolean
            Get
                Return Valor(Of Boolean)("LOG_ACCIONES")
            End Get
            Set(value As Boolean)
                RepoRow.LOG_ACCIONES = value
            End Set
        End Property

        Public Property Timeout As Integer
            Get
                Return Valor(Of Integer)("TIMEOUT")
            End Get
            Set(value As Integer)
                RepoRow.TIMEOUT = value
            End Set
        End Property

        Public Property MbMensaje As Integer
            Get
                Return Valor(Of Integer)("MB_MENSAJE")
            End Get
            Set(value As Integer)
                RepoRow.MB_MENSAJE = value
            End Set
        End Property

        Public Property NoGuardarCubosServidor As Boolean
            Get
                Return Valor(Of Boolean)("NO_GUARDAR_CUBOS_SERVIDOR")
            End Get
            Set(value As Boolean)
                RepoRow.NO_GUARDAR_CUBOS_SERVIDOR = value
            End Set
        End Property

        Public Property ModoSimplificado As Boolean
            Get
                Return Valor(Of Boolean)("MODO_SIMPLIFICADO")
            End Get
            Set(value As Boolean)
                RepoRow.MODO_SIMPLIFICADO = value
            End Set
        End Property

        Public Property SmtpServidor As String
            Get
                Return Valor(Of String)("SMTP_SERVIDOR")
            End Get
            Set(value As String)
                RepoRow.SMTP_SERVIDOR = value
            End Set
        End Property

        Public Property SmtpAutentificacion As Boolean
            Get
                Return Valor(Of Boolean)("SMTP_AUTENTIFICACION")
            End Get
            Set(value As Boolean)
                RepoRow.SMTP_AUTENTIFICACION = value
            End Set
        End Property

        Public Property SmtpUsuario As String
            Get
                Return Valor(Of String)("SMTP_USUARIO")
            End Get
            Set(value As String)
                RepoRow.SMTP_USUARIO = value
            End Set
        End Property

        Public Property SmtpPassword As String
            Get
                Return Valor(Of String)("SMTP_PASSWORD")
            End Get
            Set(value As String)
                RepoRow.SMTP_PASSWORD = value
            End Set
        End Property

        ''' <summary>The solution's own logo (LOGO48), else the server's; a local solution without one has none.</summary>
        Public Property Logo48() As Bitmap
            Get
                Dim b = Valor(Of Byte())("LOGO48")
                If b IsNot Nothing Then Return New Bitmap(New IO.MemoryStream(b))
                Return If(EsLocal(), Nothing, _Manager.Logo48)
            End Get
            Set(value As Bitmap)
                If value Is Nothing Then RepoRow.SetLOGO48Null() Else RepoRow.LOGO48 = CType(New ImageConverter().ConvertTo(value, GetType(Byte())), Byte())
            End Set
        End Property

        ''' <summary>The solution's own small logo (LOGO32), else the large one at 32 x 32.</summary>
        Public Property Logo32() As Bitmap
            Get
                Dim b = Valor(Of Byte())("LOGO32")
                If b IsNot Nothing Then Return New Bitmap(New IO.MemoryStream(b))
                Dim l = Logo48()
                Return If(l Is Nothing, Nothing, New Bitmap(l, 32, 32))
            End Get
            Set(value As Bitmap)
                If value Is Nothing Then RepoRow.SetLOGO32Null() Else RepoRow.LOGO32 = CType(New ImageConverter().ConvertTo(value, GetType(Byte())), Byte())
            End Set
        End Property

        Public Function Logo32Efectivo() As Bitmap
            Return If(Logo32(), IconoPredeterminado())
        End Function

#End Region

#Region "Hijos"

        Public Function Tecnologias() As Global.Sydadex.BI.Recursos.Tecnologias
            Return Recursos.Tecnologias
        End Function

        Public Function Plantillas() As Global.Sydadex.BI.Recursos.Plantillas
            Return Recursos.Plantillas
        End Function

        Public Function Usuarios() As Usuarios
            Return Seguridad.Usuarios
        End Function

        ''' <summary>The climb of DownloadRegistrosHijos ends at the root: the tables no element defers come with the session.</summary>
        Protected Overrides Function TablasPosponibles() As IEnumerable(Of String)
            Return New List(Of String)
        End Function

#End Region

#Region "Usuario"

        ''' <summary>The server's user for this Windows identity, found once at log-on (while it is looked for, there is none). A local solution has no users.</summary>
        Public Function UsuarioConectado() As Usuario
            Return _UsuarioConectado
        End Function
        Private _UsuarioConectado As Usuario

        Public Function NombreUsuarioConectado() As String
            Return System.Security.Principal.WindowsIdentity.GetCurrent.Name
        End Function

        ''' <summary>Without users (a local solution) user management is hidden and the user has full control.</summary>
        Public Property OcultarGestionUsuarios As Boolean
            Get
                Return _OcultarGestionUsuarios OrElse EsLocal()
            End Get
            Set(value As Boolean)
                _OcultarGestionUsuarios = value
            End Set
        End Property
        Private _OcultarGestionUsuarios As Boolean

        Public Function SoyAdministrador() As Boolean
            Return UsuarioConectado() Is Nothing OrElse UsuarioConectado.EsAdministrador
        End Function

        ''' <summary>Designers and administrators design; so does everyone in a solution without users.</summary>
        Public Function SoyDisenador() As Boolean
            Return SoyAdministrador() OrElse UsuarioConectado.EsDisenador
        End Function

        ''' <summary>The functions a formula may use, by group: the aggregations that catalog objects know (TiposAgregacion).</summary>
        Public Shared Function FuncionesBingo() As Dictionary(Of String, List(Of String))
            Return New Dictionary(Of String, List(Of String)) From {{"Agregación", [Enum].GetNames(GetType(Catalogos.TiposAgregacion)).Skip(1).Select(Function(n) n.ToUpper).ToList}}
        End Function

#End Region

#Region "Servidor"

        ''' <summary>A user action starts (the screens show the hourglass until it ends).</summary>
        Public Sub IniciaAccion(ByVal accion As String)
            RaiseEvent IniciaEjecucion(Me, New SydadexAccionEventArgs(accion))
        End Sub

        ''' <summary>A user action ends; with LogAcciones on, it is counted in the session's BI_LOG_ACCIONES.</summary>
        Public Sub FinalizaAccion(ByVal accion As String)
            If LogAcciones AndAlso Ds.BI_LOG_SESIONES.Count <> 0 Then
                Dim sesion = Ds.BI_LOG_SESIONES(0)
                Dim r = Ds.BI_LOG_ACCIONES.FirstOrDefault(Function(x) x.RowState <> DataRowState.Deleted AndAlso x.ID_LOG_SESION = sesion.ID_LOG_SESION AndAlso x.ACCION = accion)
                If r Is Nothing Then
                    r = Ds.BI_LOG_ACCIONES.NewBI_LOG_ACCIONESRow
                    r.ID_LOG_SESION = sesion.ID_LOG_SESION
                    r.ACCION = accion
                    r.CANTIDAD = 0
                    Ds.BI_LOG_ACCIONES.AddBI_LOG_ACCIONESRow(r)
                End If
                r.CANTIDAD += 1
            End If
            RaiseEvent FinalizaEjecucion(Me, New SydadexAccionEventArgs(accion))
        End Sub

        ''' <summary>Downloads the deferred tables below row dr and merges them into Ds; the download is audited in LogDescargasRepo.</summary>
        Public Sub DownloadRegistros(ByVal dr As DataRow, ByVal tablas As IEnumerable(Of String))
            If EsLocal() Then Exit Sub
            Dim log As New LogDescargasRepo(dr) With {.NumTablas = tablas.Count}
            Dim dsNuevo = Servicio.DownloadRegistros(GuidSesion, dr.Table.TableName, CInt(dr(0)), tablas.ToArray)
            log.Registros = dsNuevo.Tables.Cast(Of DataTable).Sum(Function(t) t.Rows.Count)
            log.DataSetSize = dsNuevo.GetXml.Length
            Ds.EnforceConstraints = False
            Ds.Merge(dsNuevo, True)
            Ds.EnforceConstraints = True
            log.FechaFin = Now
        End Sub

        ''' <summary>
        ''' Saves the changes of element b and of those below it: to the server, or, locally, the whole solution to
        ''' its file. The changes of frozen elements stay pending; GuardarCambiosIncluyendoCongelados saves them too.
        ''' </summary>
        Public Function GuardarCambios(ByVal b As ClaseBase) As SydadexMensaje
            Return GuardarCambios(b, False)
        End Function

        Public Function GuardarCambiosIncluyendoCongelados(ByVal b As ClaseBase) As SydadexMensaje
            Return GuardarCambios(b, True)
        End Function

        Private Function GuardarCambios(ByVal b As ClaseBase, ByVal incluyendoCongelados As Boolean) As SydadexMensaje
            RaiseEvent IniciaEjecucion(Me, New SydadexAccionEventArgs("Guardar"))
            Try
                If EsLocal() Then
                    If SolucionSinNombre() Then Return SydadexMensaje.Exclamacion("La solución no tiene nombre de archivo.")
                    GuardaDataset(Ds, FileNameLocal)
                    Ds.AcceptChanges()
                    Return SydadexMensaje.Info("Los cambios se han guardado correctamente.")
                End If
                Dim cambios = CType(Ds.GetChanges, dsBingo)
                If cambios Is Nothing Then Return SydadexMensaje.Info("No hay cambios que guardar.")
                ' The server saves b's rows, the session's and BI_GUIDS; only those changes are accepted here.
                Dim guardadas = FilasDesde(b.DataRow, incluyendoCongelados).Concat(FilasDesde(Ds.BI_LOG_SESIONES.FirstOrDefault, True)).Concat(Ds.BI_GUIDS).
                    Where(Function(x) x.RowState <> DataRowState.Unchanged).Distinct.ToList
                If Not incluyendoCongelados Then
                    cambios.EnforceConstraints = False
                    For Each c In Congeladas.Where(Function(x) x.RowState <> DataRowState.Detached).ToList.SelectMany(Function(x) FilasDesde(x, True)).Where(Function(x) x.RowState <> DataRowState.Unchanged)
                        CopiaEn(cambios, c)?.RejectChanges()
                    Next
                End If
                Dim r = Servicio.GuardarCambios(GuidSesion, cambios, b.DataRow?.Table.TableName, b.Id)
                If r.TieneError Then Return SydadexMensaje.Critico(r.TextoError)
                guardadas.ForEach(Sub(x) x.AcceptChanges())
                Return SydadexMensaje.Info("Los cambios se han guardado correctamente.")
            Finally
                RaiseEvent FinalizaEjecucion(Me, New SydadexAccionEventArgs("Guardar"))
            End Try
        End Function

        ''' <summary>Row r and the rows below it, deleted ones too (found through their original values); frozen ones only incluyendoCongelados.</summary>
        Private Function FilasDesde(ByVal r As DataRow, ByVal incluyendoCongelados As Boolean) As IEnumerable(Of DataRow)
            If r Is Nothing OrElse Not incluyendoCongelados AndAlso EstaCongelada(r) Then Return New DataRow() {}
            Dim hijas = r.Table.ChildRelations.Cast(Of DataRelation).SelectMany(Function(rel) If(r.RowState = DataRowState.Deleted, New DataRow() {}, r.GetChildRows(rel)).
                Concat(If(r.HasVersion(DataRowVersion.Original), r.GetChildRows(rel, DataRowVersion.Original).Where(Function(h) h.RowState = DataRowState.Deleted), New DataRow() {})))
            Return {r}.Concat(hijas.SelectMany(Function(h) FilasDesde(h, incluyendoCongelados)))
        End Function

        ''' <summary>The copy of row r (of Ds) in the changes cambios, by its key, the first column.</summary>
        Private Shared Function CopiaEn(ByVal cambios As DataSet, ByVal r As DataRow) As DataRow
            Dim clave = Function(x As DataRow) x(0, If(x.RowState = DataRowState.Deleted, DataRowVersion.Original, DataRowVersion.Current))
            Return cambios.Tables(r.Table.TableName).Rows.Cast(Of DataRow).FirstOrDefault(Function(x) clave(x).Equals(clave(r)))
        End Function

        ''' <summary>Runs sql on the server s: on this machine for a local solution or a server that connects locally.</summary>
        Public Function EjecutarConsulta(ByVal sql As String, ByVal s As Global.Sydadex.BI.Recursos.Servidor, ByVal maxRegistros As Integer, ByVal segundosTimeout As Integer) As RespuestaWeb
            Dim ci As New SydadexService.ConexionInfo With {.SQL = sql, .MaxRegistros = maxRegistros, .Timeout = segundosTimeout,
                .Proveedor = s.Tecnologia.TipoProveedor.ToString, .ConnectionString = s.ConnectionString,
                .AutentificacionWindows = s.TipoAutentificacion = Global.Sydadex.BI.Recursos.TiposAutentificacion.Windows, .AutentificacionWindowsSpecified = True}
            If EsLocal() OrElse s.ConectarLocalmente Then
                Try
                    Return New RespuestaWeb With {.Tabla = DralaZa.Conexion.Create(ci).ExecuteQuery()}
                Catch ex As Exception
                    Return New RespuestaWeb With {.TieneError = True, .TextoError = ex.Message}
                End Try
            End If
            Return Servicio.ZipConsulta(GuidSesion, ci)
        End Function

        Public Function TestConexion(ByVal ci As SydadexService.ConexionInfo, ByVal conectarLocalmente As Boolean) As RespuestaWeb
            If EsLocal() OrElse conectarLocalmente Then
                Try
                    DralaZa.Conexion.Create(ci).TestConexion()
                    Return New RespuestaWeb
                Catch ex As Exception
                    Return New RespuestaWeb With {.TieneError = True, .TextoError = ex.Message}
                End Try
            End If
            Return Servicio.TestConexion(ci)
        End Function

        ''' <summary>The state of the session user's schedules, as the server gives it (the grid of FrmAdminPlanificaciones binds its rows); a local solution has none.</summary>
        Public Function EstadoPlanificaciones() As dsPlanificaciones.BIV_ESTADO_PLANIFICACIONESDataTable
            If EsLocal() Then Return New dsPlanificaciones().BIV_ESTADO_PLANIFICACIONES
            Return Servicio.EstadoPlanificaciones(Ds.BI_LOG_SESIONES(0).ID_LOG_SESION).BIV_ESTADO_PLANIFICACIONES
        End Function

        Public Sub CerrarSesion()
            If Not EsLocal() Then Servicio.CerrarSesion(GuidSesion, CType(Ds.GetChanges, dsBingo))
        End Sub

        Public Function Reconectar() As Boolean
            Return EsLocal() OrElse _Manager.Reconectar()
        End Function

        Private Shared _SegundosTimeout As Integer = 30
        Private Shared _MaxMessageSizeMb As Integer = 30

        Public Shared Sub SetSegundosTimeout(ByVal segundos As Integer)
            _SegundosTimeout = segundos
        End Sub

        Public Shared Function GetSegundosTimeout() As Integer
            Return _SegundosTimeout
        End Function

        Public Shared Sub SetMaxMessageSizeMb(ByVal mb As Integer)
            _MaxMessageSizeMb = mb
        End Sub

        Public Shared Function GetMaxMessageSizeMb() As Integer
            Return _MaxMessageSizeMb
        End Function

#End Region

#Region "Iconos"

        Private Shared ReadOnly Iconos As New Dictionary(Of String, Bitmap)

        ''' <summary>The icons' images are not in the tree: each is a blank 16x16 bitmap, one per name.</summary>
        Private Shared Function Icono(ByVal nombre As String) As Bitmap
            SyncLock Iconos
                If Not Iconos.ContainsKey(nombre) Then Iconos(nombre) = New Bitmap(16, 16)
                Return Iconos(nombre)
            End SyncLock
        End Function

        Public Shared Function IcoCarpeta16() As Bitmap
            Return Icono("Carpeta")
        End Function
        Public Shared Function IcoGenerico16() As Bitmap
            Return Icono("Generico")
        End Function
        Public Shared Function IcoError16() As Bitmap
            Return Icono("Error")
        End Function
        Public Shared Function IcoOK16() As Bitmap
            Return Icono("OK")
        End Function
        Public Shared Function IcoWarning16() As Bitmap
            Return Icono("Warning")
        End Function
        Public Shared Function IcoEliminar16() As Bitmap
            Return Icono("Eliminar")
        End Function
        Public Shared Function IcoPropiedades16() As Bitmap
            Return Icono("Propiedades")
        End Function
        Public Shared Function IcoFiltro16() As Bitmap
            Return Icono("Filtro")
        End Function
        Public Shared Function IcoVista() As Bitmap
            Return Icono("Vista")
        End Function

#End Region

    End Class
End Namespace
