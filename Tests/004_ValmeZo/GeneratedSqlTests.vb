Imports Sydadex.Sql
Imports ValmeZo
Imports Xunit

''' <summary>The SQL that the library writes for a row's change and for a query.</summary>
Public Class GeneratedSqlTests

    <Fact>
    Public Sub UpdateOfARowWhoseKeyWasEdited_FindsTheRowByItsStoredKey()
        Dim table As New DataTable("Orders")
        table.Columns.Add("Id", GetType(Integer))
        table.Columns.Add("Customer", GetType(String))
        table.PrimaryKey = {table.Columns("Id")}
        Dim row = table.Rows.Add(1, "Ann")
        ' AcceptChanges makes 1 the row's original Id, so the edit below changes only the current
        ' value.
        table.AcceptChanges()
        row("Id") = 2

        ' The WHERE uses the original key, 1, to find the stored row, not the edited value 2.
        Assert.EndsWith("WHERE [Id]=1", row.DataAdapterSentence(SqlDialect.SQLServer))
    End Sub

    <Fact>
    Public Sub QueryOfDistinctRows_SelectsDistinct()
        Dim query As New Query With {.IsSelectDistinct = True}
        ' A column with an alias gives the query something to select.
        Dim column = query.NewColumn()
        column.Alias = "N"
        query.Columns.Add(column)

        Assert.StartsWith("SELECT DISTINCT", query.SydadexSqlSinGuids())
    End Sub

    <Fact>
    Public Sub DropOfATableNamedByText_NamesEachPartInBrackets()
        ' As ExtensionesDeDataSource.DropTableIfExists hands a table's name to the action.
        Dim action As New DropTableIfExists("ventas.resumen".ToIdentifier())

        ' ToIdentifier splits the text at the dot, and each part is bracketed on its own.
        Assert.Equal("DROP TABLE IF EXISTS [ventas].[resumen]", action.ToString())
    End Sub

    ''' <summary>A change to a query's filter asks for the query to be run again.</summary>
    <Fact>
    Public Sub FilterGroupTurnedFromAndToOr_AsksForTheQueryToBeRunAgain()
        Dim query As New Query
        Dim requests = 0
        ' Counts every request to run the query again.
        AddHandler query.SolicitudActualizarEvent, Sub(sender, e) requests += 1

        ' Switching the group from AND to OR is expected to raise exactly one request.
        query.Predicates.UnionType = TiposUnionFiltros.Or

        Assert.Equal(1, requests)
    End Sub

    <Fact>
    Public Sub FilterOnSpecificPanelsWhoseListIsCleared_AsksForTheQueryToBeRunAgain()
        Dim query As New Query
        Dim pred As New Predicate With {.PanelFilterMode = PanelFilterMode.SpecificPanels, .PanelsFiltered = {"P1"}}
        ' The predicate is added before the handler is attached, so adding it is not counted.
        query.Predicates.Predicados.Add(pred)
        Dim requests = 0
        AddHandler query.SolicitudActualizarEvent, Sub(sender, e) requests += 1

        ' Clearing the list of filtered panels is expected to raise exactly one request.
        pred.PanelsFiltered = Nothing

        Assert.Equal(1, requests)
    End Sub

End Class
