Imports System
Imports System.Data
Imports System.Linq
Imports System.IO
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Repositorio
Imports Xunit

Namespace SydadexBI

    ''' <summary>A local solution (no server): a catalog with tables, fields and a relation, kept in a .bi file.</summary>
    Public Class SolucionLocalTests

        ''' <summary>
        ''' Builds a blank solution with one ROLAP catalog named Ventas. It holds CLIENTES
        ''' (ID_CLIENTE, NOMBRE), PEDIDOS (ID_PEDIDO, ID_CLIENTE) and a relation between them. The
        ''' relation comes back through ByRef, so tests reach it and its two tables without
        ''' searching the catalog.
        ''' </summary>
        Private Shared Function NuevaSolucionConCatalogo(ByRef rel As Relacion) As Repo
            Dim solucion = Repo.NuevaSolucionEnBlanco()
            Dim cat = solucion.Catalogos.NuevoCatalogoRolap()
            cat.Nombre = "Ventas"
            Dim clientes = cat.Tablas.NuevaTabla()
            clientes.NombreTabla = "CLIENTES"
            clientes.Campos.NuevoCampo("ID_CLIENTE")
            clientes.Campos.NuevoCampo("NOMBRE")
            Dim pedidos = cat.Tablas.NuevaTabla()
            pedidos.NombreTabla = "PEDIDOS"
            pedidos.Campos.NuevoCampo("ID_PEDIDO")
            pedidos.Campos.NuevoCampo("ID_CLIENTE")
            ' PEDIDOS is passed first, so it becomes Tabla1 and CLIENTES becomes Tabla2, as the
            ' reread test checks.
            rel = cat.Relaciones.NuevaRelacion(pedidos, clientes)
            Return solucion
        End Function

        <Fact>
        Public Sub UnaSolucionNuevaSeGuardaEnUnArchivoBiYSeLeeIgual()
            Dim rel As Relacion = Nothing
            Dim repo = NuevaSolucionConCatalogo(rel)
            ' A GUID file name in the temp folder keeps runs apart, and the Finally deletes the
            ' file even when an assertion fails.
            Dim fichero = Path.Combine(Path.GetTempPath, Guid.NewGuid.ToString & ".bi")
            Try
                ' FileNameLocal is set before GuardarCambios, and the same path is then opened
                ' with AbrirRepoLocal.
                repo.FileNameLocal = fichero
                repo.GuardarCambios(repo)

                Dim leido = Repo.AbrirRepoLocal(fichero)
                Dim cat = leido.Catalogos.Single
                Assert.Equal("Ventas", cat.Nombre)
                ' Names are sorted before comparing, so the test does not depend on the order in
                ' which tables or fields come back.
                Assert.Equal({"CLIENTES", "PEDIDOS"}, cat.Tablas.Hijos.Cast(Of Tabla).Select(Function(t) t.NombreTabla).OrderBy(Function(n) n).ToArray)
                Assert.Equal({"ID_CLIENTE", "ID_PEDIDO"}, cat.Tablas.Hijos.Cast(Of Tabla).Single(Function(t) t.NombreTabla = "PEDIDOS").Campos.Select(Function(c) c.Nombre).OrderBy(Function(n) n).ToArray)
                Dim relLeida = cat.Relaciones.Single
                Assert.Equal("PEDIDOS", relLeida.Tabla1.NombreTabla)
                Assert.Equal("CLIENTES", relLeida.Tabla2.NombreTabla)
                ' Comparing the whole DataSet XML checks every row and column of the round trip,
                ' not only the values asserted above.
                Assert.Equal(repo.Ds.GetXml, leido.Ds.GetXml)
            Finally
                File.Delete(fichero)
            End Try
        End Sub

        <Fact>
        Public Sub ElTipoDeDatoDeUnCampoSeLeeAlReabrirLaSolucion()
            Dim rel As Relacion = Nothing
            Dim repo = NuevaSolucionConCatalogo(rel)
            ' The type is created under the ODBC technology, so after reopening, the field must
            ' resolve both its type name and the technology that type belongs to.
            repo.Catalogos.Single.Tablas.Hijos.Cast(Of Tabla).Single(Function(t) t.NombreTabla = "CLIENTES").Campos.Hijos.Cast(Of Campo).First.TipoDato = repo.Tecnologias.Buscar("ODBC").TiposDatos.NuevoTipo("int4")
            Dim fichero = Path.Combine(Path.GetTempPath, Guid.NewGuid.ToString & ".bi")
            Try
                repo.FileNameLocal = fichero
                repo.GuardarCambios(repo)

                Dim campo = Repo.AbrirRepoLocal(fichero).Catalogos.Single.Tablas.Hijos.Cast(Of Tabla).Single(Function(t) t.NombreTabla = "CLIENTES").Campos.Hijos.Cast(Of Campo).First
                Assert.Equal("int4", campo.TipoDato.Nombre)
                Assert.Equal("ODBC", campo.TipoDato.Tecnologia.Nombre)
            Finally
                File.Delete(fichero)
            End Try
        End Sub

        <Fact>
        Public Sub EliminarLaRelacionAvisaALasVistasYLaQuita()
            Dim rel As Relacion = Nothing
            Dim repo = NuevaSolucionConCatalogo(rel)
            Dim relaciones = repo.Catalogos.Single.Relaciones
            ' The counters record how often each event fires; a single EliminaElemento must raise
            ' each of them exactly once.
            Dim hijoEliminado = 0, relacionesCambiadas = 0
            AddHandler relaciones.HijoEliminadoEvent, Sub() hijoEliminado += 1
            AddHandler relaciones.RelacionesCambiadasEvent, Sub() relacionesCambiadas += 1

            rel.EliminaElemento()

            Assert.Equal(1, hijoEliminado)
            Assert.Equal(1, relacionesCambiadas)
            Assert.Empty(relaciones.Elementos)
            ' Besides the in-memory list, the relation's row must also be gone from the
            ' BI_RELACIONES table of the solution's DataSet.
            Assert.Equal(0, repo.Ds.Tables("BI_RELACIONES").Select().Length)
        End Sub

        <Fact>
        Public Sub UnCampoClaveImportadoTomaElIconoDeClave()
            Dim rel As Relacion = Nothing
            Dim campo = NuevaSolucionConCatalogo(rel).Catalogos.Single.Tablas.Hijos.Cast(Of Tabla).First.Campos.Hijos.Cast(Of Campo).First
            ' As importing a table does (Tabla.AgregaCampoSiFalta) for a primary key column.
            campo.EsPK = True
            ' The key icon must come at 16×16.
            Assert.Equal(New Drawing.Size(16, 16), Campo.IcoCampoPK16().Size)
        End Sub

        <Fact>
        Public Sub RenombrarUnAliasNoCambiaLosAliasQueAcabanIgual()
            Dim rel As Relacion = Nothing
            Dim repo = NuevaSolucionConCatalogo(rel)
            ' The aliases PC and C both end in C; renaming only C to CLI must change the whole
            ' alias C and leave PC.ID_CLIENTE as it is.
            rel.Tabla1.NombreAlias = "PC"
            rel.Tabla2.NombreAlias = "C"
            ' AutoWhere is turned off so that the clause set on the next line is the one the
            ' rename works on.
            rel.AutoWhere = False
            rel.ClausulaWhere = "PC.ID_CLIENTE = C.ID_CLIENTE"

            rel.Tabla2.RenombrarAlias("CLI")

            Assert.Equal("PC.ID_CLIENTE = CLI.ID_CLIENTE", rel.ClausulaWhere)
        End Sub

        <Fact>
        Public Sub UnaRelacionSinTablaDestinoNoImpideLlegarPorOtra()
            Dim rel As Relacion = Nothing
            Dim repo = NuevaSolucionConCatalogo(rel)
            Dim cat = repo.Catalogos.Single
            Dim pedidos = rel.Tabla1, clientes = rel.Tabla2
            ' The original relation is removed, then a relation with no target is added before a
            ' valid PEDIDOS→CLIENTES one. SePuedeLlegarA must pass over the relation that has no
            ' target and still find the path through the second relation.
            rel.EliminaElemento()
            cat.Relaciones.NuevaRelacion(pedidos, Nothing)
            cat.Relaciones.NuevaRelacion(pedidos, clientes)

            Assert.True(pedidos.SePuedeLlegarA(clientes))
        End Sub

        <Fact>
        Public Sub PegarUnaTablaEnUnaSolucionReabiertaConservaSusTablas()
            Dim rel As Relacion = Nothing
            Dim repo = NuevaSolucionConCatalogo(rel)
            Dim fichero = Path.Combine(Path.GetTempPath, Guid.NewGuid.ToString & ".bi")
            Try
                repo.FileNameLocal = fichero
                repo.GuardarCambios(repo)
                Dim tablas = Repo.AbrirRepoLocal(fichero).Catalogos.Single.Tablas

                ' rel.Tabla2 belongs to the in-memory solution, not to the reopened one. Pasting
                ' it adds a copy, so the reopened catalog holds its two tables plus a second
                ' CLIENTES.
                tablas.Pegar(rel.Tabla2)

                Assert.Equal({"CLIENTES", "CLIENTES", "PEDIDOS"}, tablas.Hijos.Cast(Of Tabla).Select(Function(t) t.NombreTabla).OrderBy(Function(n) n).ToArray)
            Finally
                File.Delete(fichero)
            End Try
        End Sub

        <Fact>
        Public Sub UnCampoDecimalMuestraSuPrecisionYSuEscala()
            Dim rel As Relacion = Nothing
            Dim repo = NuevaSolucionConCatalogo(rel)
            Dim tipo = repo.Tecnologias.Buscar("ODBC").TiposDatos.NuevoTipo("numeric")
            ' Because the type is flagged as taking precision and scale, TipoDatoDBCompleto
            ' appends both in brackets: numeric with 18 and 2 gives numeric(18,2).
            tipo.TieneNumPrecision = True
            tipo.TieneNumEscala = True
            Dim campo = rel.Tabla1.Campos.Hijos.Cast(Of Campo).First
            campo.TipoDato = tipo
            campo.Precision = 18
            campo.Escala = 2

            Assert.Equal("numeric(18,2)", campo.TipoDatoDBCompleto)
        End Sub
    End Class

End Namespace
