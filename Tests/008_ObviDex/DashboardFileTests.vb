Imports ObviDex
Imports Sydadex.Sql
Imports ValmeZo
Imports Xunit

Public Class DashboardFileTests

    ''' <summary>
    ''' A dashboard with a report whose sheet lays out a panel, saved with FileContent and read
    ''' back as Dashboard.Abrir reads a file, keeps its report, sheet, panel and layout. (Abrir then
    ''' loads the dashboard's catalog, which this dashboard has none of: see the next test.)
    ''' </summary>
    <Fact>
    Public Sub Dashboard_SavedWithFileContent_IsReadBackWithItsReportsSheetsAndPanels()
        Dim dashboard As New Dashboard()
        Dim report = dashboard.NewReport()
        report.Name = "Ventas"
        Dim sheet = report.Sheets.Single
        Dim panel As New DataPanel(sheet) With {.Name = "Total", .TipoPanel = PanelType.Tarta}
        sheet.Layout = New Layout With {.Items = New List(Of Layout) From {New Layout With {.Panel = panel}}}

        Dim file = New IO.FileInfo(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName() & ".rep"))
        IO.File.WriteAllText(file.FullName, dashboard.FileContent())
        Dim read = file.ToFileLocation.SydadexDeserialize(Of Dashboard)()

        Assert.Equal(dashboard.Guid, read.Guid)
        Dim readReport = read.ActualReports.Single
        Assert.Equal("Ventas", readReport.Name)
        Dim readSheet = readReport.Sheets.Single
        Assert.Equal(sheet.Name, readSheet.Name)
        Dim readPanel = readSheet.Paneles.Single
        Assert.Equal("Total", readPanel.Name)
        Assert.Equal(PanelType.Tarta, readPanel.TipoPanel)
    End Sub

    ''' <summary>
    ''' A new panel gets a query with no columns yet, as BellaLin's PanelView gives it; the dashboard
    ''' still saves (FileContent writes the query as NULL) and reads back with the panel.
    ''' </summary>
    <Fact>
    Public Sub Dashboard_WithAPanelWhoseQueryHasNoColumns_SavesAndReadsBackThePanel()
        Dim dashboard As New Dashboard()
        Dim sheet = dashboard.NewReport().Sheets.Single
        Dim panel = sheet.NuevoPanel()
        panel.Consulta = New SydadexQuery(panel.Dashboard.Catalogo)
        sheet.Layout = New Layout With {.Items = New List(Of Layout) From {New Layout With {.Panel = panel}}}

        Dim read = dashboard.FileContent().SydadexDeserialize(Of Dashboard)()

        Assert.Equal(panel.Name, read.ActualReports.Single.Sheets.Single.Paneles.Single.Name)
    End Sub

    ''' <summary>
    ''' Dashboard.Abrir reads the saved file and then asks, through ImposibleAccederCatalogo, for the
    ''' catalog the dashboard lacks; the dashboard it hands over already holds the saved report.
    ''' Nobody supplying a catalog, Abrir ends with the no-catalog error.
    ''' </summary>
    <Fact>
    Public Sub Abrir_ReadsTheSavedDashboard_AndAsksForItsMissingCatalog()
        Dim dashboard As New Dashboard()
        dashboard.NewReport().Name = "Ventas"
        Dim file = New IO.FileInfo(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName() & ".rep"))
        IO.File.WriteAllText(file.FullName, dashboard.FileContent())

        Dim opened As Dashboard = Nothing
        Dim handler As Dashboard.ImposibleAccederCatalogoEventHandler = Sub(d, m) opened = d
        AddHandler Dashboard.ImposibleAccederCatalogo, handler
        Try
            Assert.Throws(Of Sydadex.Sql.SydadexException)(Function() Dashboard.Abrir(file.FullName))
        Finally
            RemoveHandler Dashboard.ImposibleAccederCatalogo, handler
        End Try

        Assert.NotNull(opened)
        Assert.Equal(dashboard.Guid, opened.Guid)
        Assert.Equal("Ventas", opened.ActualReports.Single.Name)
    End Sub

    ''' <summary>
    ''' Dashboard.Abrir of a dashboard saved with its catalog's file (tables, a join, a folder of
    ''' business items) and a user business item loads the catalog: the catalog's items, then the
    ''' folder of the user's items, and a join that reaches its tables.
    ''' </summary>
    <Fact>
    Public Sub Abrir_LoadsTheDashboardsCatalog_WithTheUserItemsFolder()
        Dim catalog As New CommonCatalog With {
            .Name = "Ventas",
            .Tables = New List(Of ITable) From {New CommonTable With {.TableName = "Sales"}, New CommonTable With {.TableName = "Products"}},
            .Joins = New List(Of IJoin) From {New JoinBase With {.TableAlias1 = "Sales", .TableAlias2 = "Products", .Predicate = "Sales.ProductId = Products.Id".ToExpression}},
            .Items = {New AuthorizedBusinessItem With {.Name = "Importes", .Items = {New AuthorizedBusinessItem With {.Name = "Total", .Definition = "SUM(Sales.Amount)".ToExpression}}}}}
        Dim catalogFile = New IO.FileInfo(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName() & ".cat"))
        IO.File.WriteAllText(catalogFile.FullName, catalog.SydadexSerialize())
        Dim dashboard As New Dashboard(catalogFile)
        dashboard.NewReport()
        dashboard.AddUserBusinessItem(New UserBusinessItem With {.Name = "Margen"})
        Dim file = New IO.FileInfo(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName() & ".rep"))
        IO.File.WriteAllText(file.FullName, dashboard.FileContent())

        Dim opened = Dashboard.Abrir(file.FullName)

        Dim items = opened.Catalogo.Items.Cast(Of ValmeZo.ICommonBusinessItem).ToList
        Assert.Equal({"Importes", ValmeZo.Language.Literals.UserItems}, items.Select(Function(item) item.Name))
        Assert.Equal("Total", items(0).Items.Single.Name)
        Assert.Equal("Margen", items(1).Items.Single.Name)
        Assert.Equal("Products", opened.Catalogo.Joins.Single.Table2().TableName)
    End Sub

    ''' <summary>
    ''' A dashboard's catalog (the ReportCatalog that wraps the catalog read from its file, written and
    ''' read back) keeps the catalog's authorization rules.
    ''' </summary>
    <Fact>
    Public Sub Catalogo_OfACatalogWithAuthorizations_KeepsThem()
        Dim catalogFile = New IO.FileInfo(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName() & ".cat"))
        IO.File.WriteAllText(catalogFile.FullName, New CommonCatalog With {.Name = "Ventas",
            .Authorizations = {New Authorization With {.UserName = "ventas", .Access = AccessType.Read}}}.SydadexSerialize())

        Dim authorization = New Dashboard(catalogFile).Catalogo.Authorizations.Single

        Assert.Equal("ventas", authorization.UserName)
        Assert.Equal(AccessType.Read, authorization.Access)
    End Sub

    ''' <summary>
    ''' BellaLin's panel copy command (SheetView.CopiarPanel, through DataPanel.Duplicar) on a panel
    ''' whose query, made as PanelView makes it, has a business item's column: the copy gets its own
    ''' query with that column.
    ''' </summary>
    <Fact>
    Public Sub Duplicar_APanelWithAQuery_GivesTheCopyItsOwnQueryWithTheSameColumns()
        Dim sheet = New Dashboard().NewReport().Sheets.Single
        Dim panel = sheet.NuevoPanel()
        panel.Consulta = New SydadexQuery(panel.Dashboard.Catalogo)
        panel.Consulta.Columns.AddColumna(New AuthorizedBusinessItem With {.Name = "Total", .Guid = "g1"})

        Dim copy = panel.Duplicar()

        Assert.NotSame(panel.Consulta, copy.Consulta)
        Dim column = copy.Consulta.Columns.Single
        Assert.Same(copy.Consulta, column.Query)
        Assert.Equal("[g1]", column.SydadexExpression.SydadexSql)
    End Sub

    ''' <summary>
    ''' The query editor (PanelQueryProperties, PanelColumnGeneralModule.VerificarFormula) edits a
    ''' copy of the panel's query (Query.Clone): a formula set on the copy's column, then cancelled,
    ''' leaves the panel's query as it was.
    ''' </summary>
    <Fact>
    Public Sub Clone_OfAPanelsQuery_EditingTheCopysColumn_LeavesTheQueryUnchanged()
        Dim panel = New Dashboard().NewReport().Sheets.Single.NuevoPanel()
        panel.Consulta = New SydadexQuery(panel.Dashboard.Catalogo)
        panel.Consulta.Columns.AddColumna("1 + 1".ToExpression)
        Dim sql = panel.Consulta.SydadexSql

        panel.Consulta.Clone().Columns.Single.SydadexExpression.Value = "3 + 3".ToExpression

        Assert.Equal(sql, panel.Consulta.SydadexSql)
    End Sub

    ''' <summary>
    ''' Updating an opened dashboard's report (BellaLin's ReexecuteQueriesCommand, Report.ExecuteAll)
    ''' whose sheet has a panel with a query reads the variables its panels use
    ''' (Dashboard.VariablesQueUsa) and runs the panel, which logs the query it ran.
    ''' </summary>
    <Fact>
    Public Sub ExecuteAll_OnAReportWithAQueryPanel_RunsThePanel()
        Dim catalogFile = New IO.FileInfo(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName() & ".cat"))
        IO.File.WriteAllText(catalogFile.FullName, New CommonCatalog With {.Name = "Ventas"}.SydadexSerialize())
        Dim saved As New Dashboard(catalogFile)
        saved.NewReport()
        Dim file = New IO.FileInfo(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName() & ".rep"))
        IO.File.WriteAllText(file.FullName, saved.FileContent())
        Dim opened = Dashboard.Abrir(file.FullName)
        Dim report = opened.ActualReports.Single
        Dim panel = report.Sheets.Single.NuevoPanel()
        panel.Consulta = New SydadexQuery(opened.Catalogo)
        panel.Consulta.Columns.AddColumna(New AuthorizedBusinessItem With {.Name = "Total", .Guid = "g1"})

        report.ExecuteAll()

        Assert.Equal(panel.SydadexSqlAEjecutar, panel.UltimoLog.SydadexSql)
    End Sub

    ''' <summary>
    ''' A new dashboard (BellaLin's New: New Dashboard(catalog)), initialized as AppViewModel.OpenDashboard
    ''' does (IInitialize, WPF-bound there), runs its new report's panel on Update report (Report.ExecuteAll).
    ''' </summary>
    <Fact>
    Public Sub NewDashboard_InitializedAsOpenDashboardDoes_ItsReportRunsItsPanel()
        Dim catalogFile = New IO.FileInfo(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName() & ".cat"))
        IO.File.WriteAllText(catalogFile.FullName, New CommonCatalog With {.Name = "Ventas"}.SydadexSerialize())
        Dim dashboard As New Dashboard(catalogFile)
        CType(dashboard, IInitialize).Initialize()
        Dim report = dashboard.NewReport()
        Dim panel = report.Sheets.Single.NuevoPanel()
        panel.Consulta = New SydadexQuery(dashboard.Catalogo)
        panel.Consulta.Columns.AddColumna(New AuthorizedBusinessItem With {.Name = "Total", .Guid = "g1"})

        report.ExecuteAll()

        Assert.Equal(panel.SydadexSqlAEjecutar, panel.UltimoLog?.SydadexSql)
    End Sub

    ''' <summary>
    ''' BellaLin's New (panelnuevo: New Dashboard(catalog)) on a catalog with no parameters: the new
    ''' dashboard gives its catalog, and a panel takes a query on it, as PanelView makes one.
    ''' </summary>
    <Fact>
    Public Sub NewDashboard_OnACatalogWithoutParameters_GivesItsCatalogToANewPanel()
        Dim catalogFile = New IO.FileInfo(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName() & ".cat"))
        IO.File.WriteAllText(catalogFile.FullName, New CommonCatalog With {.Name = "Ventas"}.SydadexSerialize())
        Dim dashboard As New Dashboard(catalogFile)
        Dim panel = dashboard.NewReport().Sheets.Single.NuevoPanel()

        panel.Consulta = New SydadexQuery(panel.Dashboard.Catalogo)

        Assert.Equal("Ventas", panel.Consulta.Catalog.Name)
    End Sub

    ''' <summary>
    ''' A dashboard whose catalog file can't be read asks, through ImposibleAccederCatalogo, for another
    ''' catalog (BellaLin's MainWindow: ChangeCatalog sets CatalogLocation); the catalog chosen is read
    ''' and loaded.
    ''' </summary>
    <Fact>
    Public Sub Catalogo_OfAnUnreadableCatalogFile_LoadsTheCatalogChosenWhenAsked()
        Dim badFile = New IO.FileInfo(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName() & ".cat"))
        IO.File.WriteAllText(badFile.FullName, "Ventas")
        Dim catalogFile = New IO.FileInfo(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName() & ".cat"))
        IO.File.WriteAllText(catalogFile.FullName, New CommonCatalog With {.Name = "Ventas"}.SydadexSerialize())
        Dim dashboard As New Dashboard(badFile)
        Dim handler As Dashboard.ImposibleAccederCatalogoEventHandler = Sub(d, m) d.CatalogLocation = catalogFile.ToFileLocation
        AddHandler Dashboard.ImposibleAccederCatalogo, handler
        Try
            Assert.Equal("Ventas", dashboard.Catalogo.Name)
        Finally
            RemoveHandler Dashboard.ImposibleAccederCatalogo, handler
        End Try
    End Sub

End Class
