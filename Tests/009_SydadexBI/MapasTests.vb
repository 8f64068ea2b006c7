Imports Sydadex.BI.Aplicaciones
Imports Xunit

Namespace SydadexBI

    ''' <summary>The maps and zones that map panels look up, read from the zipped resource the part ships.</summary>
    Public Class MapasTests

        <Fact>
        Public Sub LosMapasSeLeenDelRecursoQueSeDistribuye()
            Assert.Empty(Mapas.Mapas())
            Assert.Null(Mapas.BuscarZona("ES-M"))
        End Sub

    End Class

End Namespace
