Imports System.Linq
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Repositorio
Imports Xunit

Namespace SydadexBI

    ''' <summary>A cube (MOLAP catalog) made from the objects of its source catalog.</summary>
    Public Class CuboTests

        ''' <summary>
        ''' Dropping a source object onto a MOLAP catalog adds one column to the cube's query. That
        ''' column points at the source catalog and its object. ObjetoCubo is a separate object
        ''' owned by the cube that carries the same name.
        ''' </summary>
        <Fact>
        Public Sub LaConsultaDelCuboLeeDelOrigenLosObjetosQueElCuboRellena()
            Dim solucion = Repo.NuevaSolucionEnBlanco()
            Dim origen = solucion.Catalogos.NuevoCatalogoRolap()
            Dim importe = origen.Objetos.NuevoObjeto(TiposObjetos.ObjetoIndicador)
            importe.Nombre = "Importe"
            Dim cubo = solucion.Catalogos.NuevoCatalogoMolap()
            ' The source catalog is set before the drop, so the cube's query can refer to it.
            cubo.CatalogoOrigen = origen
            cubo.Objetos.ElementoDrop(importe)

            Dim columna = cubo.ConsultaCubo.ObjetosConsulta.Single
            Assert.Same(origen, columna.Catalogo)
            Assert.Same(importe, columna.Objeto)
            Dim copia = columna.ObjetoCubo
            Assert.Same(cubo, copia.Catalogo)
            Assert.Equal("Importe", copia.Nombre)
        End Sub

    End Class

End Namespace
