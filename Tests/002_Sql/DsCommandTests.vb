Imports System.Data
Imports Sydadex.BI.Consultas
Imports Sydadex.BI.Repositorio
Imports Xunit

Public Class DsCommandTests

    <Fact>
    Public Sub ACubeQueryRunsOverItsDataSetInMemory()
        Dim ds As New DataSet
        Dim t = ds.Tables.Add("cubo")
        t.Columns.Add("PAIS", GetType(String))
        t.Columns.Add("IMPORTE", GetType(Decimal))
        t.Rows.Add("ES", 10D)
        t.Rows.Add("FR", 5D)
        t.Rows.Add("ES", 2.5D)
        Dim cat = Repo.NuevaSolucionEnBlanco().Catalogos.NuevoCatalogoRolap()
        ' Only the two ES rows pass the WHERE, so the group sums 10 + 2.5 = 12.5; the FR row is
        ' dropped before grouping.
        Dim r = New TareaCubo(cat, ds).EjecutarConsulta("SELECT PAIS, sum(IMPORTE) AS TOTAL FROM cubo WHERE PAIS = 'ES' GROUP BY PAIS")
        Assert.Equal(1, r.Rows.Count)
        Assert.Equal("ES", r.Rows(0)("PAIS"))
        ' The total is compared as a Double, so the test does not depend on the numeric type the
        ' query returns.
        Assert.Equal(12.5, CDbl(r.Rows(0)("TOTAL")))
    End Sub

End Class
