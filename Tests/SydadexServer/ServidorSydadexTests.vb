Imports System
Imports System.IO
Imports System.Linq
Imports System.Net
Imports System.Net.Sockets
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Core
Imports Sydadex.BI.Repositorio
Imports Xunit

Namespace Servidor

    ''' <summary>The desktop client's log-on (009's ManagerServicioBingo) against the stand-in server on a free loopback port.</summary>
    Public Class ServidorSydadexTests
        Implements IDisposable

        ''' <summary>
        ''' Each instance uses its own file under the temp path with a GUID name, so every test
        ''' starts from a repository the server has just created. Dispose deletes the file.
        ''' </summary>
        Private ReadOnly _Fichero As String = Path.Combine(Path.GetTempPath, Guid.NewGuid.ToString & ".bi")
        Private ReadOnly _Servidor As Global.SydadexServer.ServidorSydadex

        Public Sub New()
            ' Port 0 makes the OS pick a free loopback port. The listener is released so the
            ' server can bind that port.
            Dim libre As New TcpListener(IPAddress.Loopback, 0)
            libre.Start()
            Dim puerto = CType(libre.LocalEndpoint, IPEndPoint).Port
            libre.Stop()
            _Servidor = New Global.SydadexServer.ServidorSydadex(puerto, _Fichero)
            _Servidor.Iniciar()
        End Sub

        ''' <summary>
        ''' xUnit calls this after each test: the server stops before its repository file is
        ''' deleted.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            _Servidor.Detener()
            File.Delete(_Fichero)
        End Sub

        Private Function LogOn() As Repo
            ' Each call opens a new client session on the server's address and downloads the
            ' repository.
            Return New ManagerServicioBingo(_Servidor.Direccion).DescargarRepo()
        End Function

        <Fact>
        Public Sub UnLogOnDescargaElRepositorio()
            Dim repo = LogOn()
            Assert.False(repo.EsLocal)
            ' On its first start the server makes the account running it the repository's
            ' administrator.
            Assert.True(repo.UsuarioConectado.EsAdministrador)
            ' Ordering the names makes the check independent of the order the server returns them
            ' in.
            Assert.Equal({"ODBC", "SQL Server"}, repo.Tecnologias.Hijos.Select(Function(t) t.Nombre).OrderBy(Function(n) n).ToArray)
            ' The catalogs come later, with a download the audit records.
            Dim descargas = LogDescargasRepo.Auditadas.Count
            Assert.Empty(repo.Catalogos.Hijos)
            Assert.Equal(descargas + 1, LogDescargasRepo.Auditadas.Count)
            Assert.Equal("BI_REPOSITORIOS", LogDescargasRepo.Auditadas.Last.RegistroPadre)
        End Sub

        <Fact>
        Public Sub LosCambiosGuardadosLleganAlSiguienteLogOn()
            Dim repo = LogOn()
            Dim cat = repo.Catalogos.NuevoCatalogoRolap()
            cat.Nombre = "Ventas"
            cat.Tablas.NuevaTabla().NombreTabla = "CLIENTES"
            ' Saving from the repository itself saves all its pending changes, and EsCritico stays
            ' false when the save succeeds.
            Assert.False(repo.GuardarCambios(repo).EsCritico)
            ' The session is closed before the next log-on reads the saved repository.
            repo.CerrarSesion()

            Dim siguiente = LogOn()
            Dim catLeido = siguiente.Catalogos.Single
            Assert.Equal("Ventas", catLeido.Nombre)
            Assert.Equal("CLIENTES", catLeido.Tablas.Hijos.Cast(Of Tabla).Single.NombreTabla)

            ' The deletion is saved through the second session, and a third log-on finds no
            ' catalogs.
            catLeido.EliminaElemento()
            Assert.False(siguiente.GuardarCambios(siguiente).EsCritico)
            Assert.Empty(LogOn().Catalogos.Hijos)
        End Sub

        <Fact>
        Public Sub GuardarUnElementoDejaPendientesLosCambiosDeLosDemas()
            Dim repo = LogOn()
            Dim ventas = repo.Catalogos.NuevoCatalogoRolap()
            ventas.Nombre = "Ventas"
            repo.Catalogos.NuevoCatalogoRolap().Nombre = "Compras"
            ' Saving only the Ventas catalog leaves Compras pending, and the whole-repository save
            ' that follows sends it. Both names then reach the next log-on.
            Assert.False(repo.GuardarCambios(ventas).EsCritico)
            Assert.False(repo.GuardarCambios(repo).EsCritico)
            repo.CerrarSesion()

            Assert.Equal({"Compras", "Ventas"}, LogOn().Catalogos.Hijos.Select(Function(c) c.Nombre).OrderBy(Function(n) n).ToArray)
        End Sub

        <Fact>
        Public Sub UnInformeCongeladoSoloSeGuardaIncluyendoCongelados()
            Dim repo = LogOn()
            Dim app = repo.Aplicaciones.NuevaAplicacion()
            Dim informe = app.Informes.NuevoInforme()
            informe.Nombre = "Cierre"
            informe.Congelado = True
            informe.ActualizarCongelacion()
            Assert.False(repo.GuardarCambios(repo).EsCritico)
            ' The application itself is saved, so Single finds it, but a plain save leaves the
            ' frozen report out.
            Dim leidos = Function() LogOn().Aplicaciones.Hijos.Cast(Of Global.Sydadex.BI.Aplicaciones.Aplicacion).Single.Informes.Hijos.Select(Function(i) i.Nombre).ToArray
            Assert.Empty(leidos())

            ' Only this save, which includes frozen elements, brings the report to the server.
            Assert.False(repo.GuardarCambiosIncluyendoCongelados(informe).EsCritico)
            Assert.Equal({"Cierre"}, leidos())
        End Sub

        <Fact>
        Public Sub ElEstadoDeLasPlanificacionesDelUsuarioSeLeeDelServidor()
            Dim repo = LogOn()
            ' The schedule belongs to the connected user, so the server's state view, matched on
            ' the session's user name, lists it.
            Dim plan = repo.UsuarioConectado.Planificaciones.NuevaPlanificacion()
            plan.Nombre = "Cierre mensual"
            plan.Frecuencia = TiposFrecuencia.Mensual
            plan.Activa = True
            Assert.False(repo.GuardarCambios(plan).EsCritico)

            Dim estados = repo.EstadoPlanificaciones()
            Dim estado = estados.Rows.Cast(Of DataRow).Single
            Assert.Equal(plan.Id, CInt(estado("ID_PLANIFICACION")))
            ' Monthly and active give "Mensual" and "Activa".
            Assert.Equal({"Cierre mensual", "Mensual", "Activa"}, {estado("NOMBRE"), estado("FRECUENCIA"), estado("ESTADO")})
        End Sub

        <Fact>
        Public Sub UnaPruebaDeConexionSeHaceEnElServidorYDevuelveSuError()
            ' The connection names a DSN after a new GUID. The server tries it and returns the
            ' failure in the response, not as an exception.
            Dim ci As New Global.Sydadex.BI.SydadexService.ConexionInfo With {.Proveedor = "ODBC", .ConnectionString = "DSN=" & Guid.NewGuid.ToString}
            Dim respuesta = LogOn().TestConexion(ci, False)
            Assert.True(respuesta.TieneError)
            Assert.NotEmpty(respuesta.TextoError)
        End Sub

    End Class

End Namespace
