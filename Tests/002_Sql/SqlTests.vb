Imports Sydadex.Sql
Imports Sydadex.Sql.DataSources
Imports Xunit

Public Class SqlTests

    <Fact>
    Public Sub SqlServerConnectionStringWithIntegratedSecurityLeavesOutTheCredentials()
        ' IntegratedSecurity is not set here and is expected to default to True, so the user name
        ' and password given are left out of the text.
        Dim ds As New DatasourceSqlServer With {.Server = "srv", .DatabaseName = "db", .Username = "u", .Password = "p"}
        Dim cs As New Data.SqlClient.SqlConnectionStringBuilder(ds.ConnectionString())
        Assert.Equal("srv", cs.DataSource)
        Assert.Equal("db", cs.InitialCatalog)
        Assert.True(cs.IntegratedSecurity)
        Assert.Equal("", cs.UserID)
        Assert.Equal("", cs.Password)
    End Sub

    <Fact>
    Public Sub SqlServerConnectionStringWithSqlLoginCarriesTheCredentials()
        ' With IntegratedSecurity off the credentials are carried. With no DatabaseName given, the
        ' initial catalogue stays empty.
        Dim ds As New DatasourceSqlServer With {.Server = "srv", .IntegratedSecurity = False, .Username = "u", .Password = "p"}
        Dim cs As New Data.SqlClient.SqlConnectionStringBuilder(ds.ConnectionString())
        Assert.False(cs.IntegratedSecurity)
        Assert.Equal("u", cs.UserID)
        Assert.Equal("p", cs.Password)
        Assert.Equal("", cs.InitialCatalog)
    End Sub

    <Fact>
    Public Sub IdentifiersAreQuotedPartByPartInTheDialectsStyle()
        ' The text is split on dots outside brackets, so "[a.b]" stays one part, and each part is
        ' bracketed, including the keyword count.
        Assert.Equal("[dbo].[count].[a.b]", "dbo.count.[a.b]".EncorchetaConsiderandoPuntos())
        ' The Postgres dialect quotes with double quotes, and the word count is quoted.
        Assert.Equal("""count""", "count".EncorchetaSiToca(SqlDialect.Postgres))
        ' "_12" is left unquoted under the default dialect.
        Assert.Equal("_12", "_12".EncorchetaSiToca())
        Assert.Equal("count", "[count]".Desencorcheta())
    End Sub

    <Fact>
    Public Sub QuotedCommasDoNotSplitAList()
        ' A quoted item keeps its comma and loses its surrounding quotes.
        Assert.Equal({"a", "b,c", "d"}, "a,""b,c"",d".Descomponer())
    End Sub

    <Fact>
    Public Sub SubstitutionsRepeatUntilTheTextSettles()
        Dim context As New Context With {.Sustituciones = {New Replacement("$b", "x"), New Replacement("$a", "$b")}}
        ' Trace: "$a $b" → "$a x" → "$b x" on the first pass, then "x x" on the second, after
        ' which no replacement changes the text.
        Assert.Equal("x x", context.AplicarSustituciones("$a $b"))
    End Sub

    <Fact>
    Public Sub DynamicPropertiesFallBackToTheParentObject()
        Dim parent As New DynamicObject()
        Dim child As New DynamicObject()
        parent.Setter("Server", "srv")
        parent.Setter("Child", child)
        ' The name is matched without regard to case and, missing on child, is found on the parent
        ' that holds child as a property. A name found nowhere throws SydadexException.
        Assert.Equal("srv", child.Getter("server"))
        Assert.True(child.ExistsProperty("Server"))
        Assert.Throws(Of SydadexException)(Function() child.Getter("Missing"))
    End Sub

End Class
