Imports Sydadex.Framework.General
Imports Sydadex.Framework.Seguridad
Imports Xunit

Public Class FrameworkTests

    <Fact>
    Public Sub EnCadena_RendersSqlLiteralText()
        ' The expected "O''Brien" shows that EnCadena doubles each single quote, so the text can
        ' sit inside a SQL string literal.
        Assert.Equal("O''Brien", Cadena.EnCadena("O'Brien"))
        ' Dates are expected as year, month and day with no separators, so 31 January 2024 becomes
        ' "20240131".
        Assert.Equal("20240131", Cadena.EnCadena(New Date(2024, 1, 31)))
        Assert.Equal("1.5", Cadena.EnCadena(1.5))
        ' True is expected as "1", and DBNull.Value as the bare keyword NULL rather than a quoted
        ' string.
        Assert.Equal("1", Cadena.EnCadena(True))
        Assert.Equal("NULL", Cadena.EnCadena(DBNull.Value))
    End Sub

    <Fact>
    Public Sub MatchWildCards_LastMatchingPatternDecides()
        ' Patterns are comma-separated and a leading "!" excludes. "a.txt" matches only "*.txt",
        ' so it is accepted.
        Assert.True(StringUtils.MatchWildCards("*.txt,!log*.txt", "a.txt"))
        ' "LOG1.txt" matches both patterns, and the later exclusion wins. Its upper-case "LOG"
        ' still matching "log*" shows the comparison ignores case.
        Assert.False(StringUtils.MatchWildCards("*.txt,!log*.txt", "LOG1.txt"))
        Assert.False(StringUtils.MatchWildCards("*.txt", "a.csv"))
    End Sub

    <Fact>
    Public Sub Bngml_TransformsMarkupOverXml()
        Dim doc As New Xml.XmlDocument()
        doc.LoadXml("<ROOT><ITEM><N>a</N></ITEM><ITEM><N>b</N></ITEM></ROOT>")
        ' Going by the expected "a, b", {{ITEM}} repeats for each ITEM element and [[N]] puts in
        ' that item's N text. The ((, )) text appears only between repetitions, never after the
        ' last one.
        Dim plantilla As New Bngml("{{ITEM}}[[N]]((, ))|}")
        Assert.Equal("a, b", plantilla.TransformarXML(doc))
    End Sub

    <Fact>
    Public Sub Bngml_CondicionConComparacion()
        Dim doc As New Xml.XmlDocument()
        doc.LoadXml("<ROOT><ITEM><N>1</N></ITEM><ITEM><N>3</N></ITEM></ROOT>")
        ' The ¿¿ ?? part is a condition checked per item. N = 1 passes "N < 2" and is written; N =
        ' 3 fails and writes nothing, so the result is just "1".
        Assert.Equal("1", New Bngml("{{ITEM}}¿¿N < 2??[[N]]|?|}").TransformarXML(doc))
    End Sub

    <Fact>
    Public Sub Criptografia_ZippedAndEncryptedTextComesBack()
        Dim texto = "<dsBingo><BI_ID><ULTIMO_ID>7</ULTIMO_ID></BI_ID></dsBingo>"
        ' The text is zipped first and the zipped bytes are then encrypted. Reading it back must
        ' undo these steps in reverse order, as the next assertion does.
        Dim guardado = Criptografia.EncriptaBytes(Criptografia.Zip(texto))
        Assert.NotEqual(texto, guardado)
        Assert.Equal(texto, Criptografia.UnZip(Criptografia.DesencriptaBytes(guardado)))
        ' TryDesencripta is expected to return Nothing, rather than throw, for text that is not
        ' base64.
        Assert.Null(Criptografia.TryDesencripta("no es base64"))
    End Sub

    <Fact>
    Public Sub Log_ProcesoAgrupaSusLineasHastaSuFin()
        Dim log As New Sydadex.Framework.Reflection.Log
        Dim proceso = log.IniciaProceso("Conectar")
        log.AgregarLog("Descarga")
        proceso.Fin()
        log.AgregarLog("Después")
        Dim lineas = log.TodasLasLineas.ToList
        ' Fin writes its own "Fin" line, which closes the group opened by IniciaProceso.
        Assert.Equal({"Conectar", "Descarga", "Fin", "Después"}, lineas.Select(Function(l) l.Texto).ToArray)
        ' Lines added while the process is open, and its "Fin" line, carry the process ID as
        ' IdPadre. Lines outside it carry 0.
        Assert.Equal({0, proceso.ID, proceso.ID, 0}, lineas.Select(Function(l) l.IdPadre).ToArray)
    End Sub

End Class
