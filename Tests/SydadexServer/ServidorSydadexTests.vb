Imports System
Imports System.IO
Imports System.Linq
Imports System.Net
Imports System.Net.Sockets
Imports Sydadex.BI.Core
Imports Sydadex.BI.Repositorio
Imports Xunit

Namespace Servidor

    ''' <summary>The desktop client's log-on (009's ManagerServicioBingo) against the stand-in server on a free loopback port.</summary>
    Public Class ServidorSydadexTests

        Private Shared Function IniciarServidor(ByVal fichero As String) As Global.SydadexServer.ServidorSydadex
            Dim libre As New TcpListener(IPAddress.Loopback, 0)
            libre.Start()
            Dim puerto = CType(libre.LocalEndpoint, IPEndPoint).Port
            libre.Stop()
            Dim servidor As New Global.SydadexServer.ServidorSydadex(puerto, fichero)
            servidor.Iniciar()
            Return servidor
        End Function

        <Fact>
        Public Sub UnLogOnDescargaElRepositorioYLosCambiosGuardadosLleganAlSiguiente()
            Dim fichero = Path.Combine(Path.GetTempPath, Guid.NewGuid.ToString & ".bi")
            Dim servidor = IniciarServidor(fichero)
            Try
                Dim repo = New ManagerServicioBingo(servidor.Direccion).DescargarRepo()
                Assert.True(repo.UsuarioConectado.EsAdministrador)
                Assert.Equal({"ODBC", "SQL Server"}, repo.Tecnologias.Hijos.Select(Function(t) t.Nombre).OrderBy(Function(n) n).ToArray)

                Dim cat = repo.Catalogos.NuevoCatalogoRolap()
                cat.Nombre = "Ventas"
                cat.Tablas.NuevaTabla().NombreTabla = "CLIENTES"
                Assert.False(repo.GuardarCambios(repo).EsCritico)
                repo.CerrarSesion()

                Dim siguiente = New ManagerServicioBingo(servidor.Direccion).DescargarRepo()
                Dim catLeido = siguiente.Catalogos.Single
                Assert.Equal("Ventas", catLeido.Nombre)
                Assert.Equal("CLIENTES", catLeido.Tablas.Hijos.Cast(Of Global.Sydadex.BI.Catalogos.Tabla).Single.NombreTabla)
            Finally
                servidor.Detener()
                File.Delete(fichero)
            End Try
        End Sub

    End Class

End Namespace
