Imports System.Drawing
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Consultas
Imports Sydadex.BI.Repositorio
Imports Xunit

Namespace SydadexBI

    ''' <summary>A query's columns and their conditional formats.</summary>
    Public Class ConsultasTests

        ''' <summary>
        ''' The three bounds are all 5, so the scale has no width, and the test expects percentage 0
        ''' to map to the minimum colour, red.
        ''' </summary>
        <Fact>
        Public Sub UnaEscalaDeTresColoresConUnSoloValorDaSuColor()
            Dim cat = Repo.NuevaSolucionEnBlanco().Catalogos.NuevoCatalogoRolap()
            Dim columna = cat.Consultas.NuevaConsulta.ObjetosConsulta.NuevoObjetoConsulta(cat.Objetos.NuevoObjeto(TiposObjetos.ObjetoIndicador))
            Dim fc = columna.FormatosCondicionales.NuevoFormatoCondicional()
            fc.TipoFormato = TiposFormatoCondicional.Rango3Colores
            fc.ColorMin = Color.Red
            fc.ColorMedio = Color.Yellow
            fc.ColorMax = Color.Green
            fc.ValorMin = 5
            fc.ValorMedio = 5
            fc.ValorMax = 5

            ' ToArgb compares only the colour values, because two Color structures can hold the
            ' same ARGB and still not be equal as structures.
            Assert.Equal(Color.Red.ToArgb, fc.ColorPorcentual(0).ToArgb)
        End Sub

    End Class

End Namespace
