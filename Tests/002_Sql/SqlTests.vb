Imports Sydadex.Sql.DataSources
Imports Xunit

Public Class SqlTests

    <Fact>
    Public Sub SqlServerConnectionStringWithIntegratedSecurityLeavesOutTheCredentials()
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
        Dim ds As New DatasourceSqlServer With {.Server = "srv", .IntegratedSecurity = False, .Username = "u", .Password = "p"}
        Dim cs As New Data.SqlClient.SqlConnectionStringBuilder(ds.ConnectionString())
        Assert.False(cs.IntegratedSecurity)
        Assert.Equal("u", cs.UserID)
        Assert.Equal("p", cs.Password)
        Assert.Equal("", cs.InitialCatalog)
    End Sub

End Class
