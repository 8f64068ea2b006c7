Imports Sydadex.Sql
Imports Sydadex.Sql.DataSources
Imports Xunit

''' <summary>
''' The newer surface that the dashboard parts call: catalogues read through their joins, business
''' items named in expressions, file headers, SDL writing and data sources given as text.
''' </summary>
Public Class CatalogTests

    ''' <summary>
    ''' A minimal business item; its Items let one item act as a folder holding others.
    ''' </summary>
    Private Class Item
        Implements IBusinessItem
        Public Property Guid As String Implements IBusinessItem.Guid
        Public Property Name As String Implements IBusinessItem.Name
        Public Property Items As IEnumerable(Of IBusinessItem) Implements IBusinessItem.Items
    End Class

    ''' <summary>
    ''' Tables and Joins start as empty lists so SalesCatalog can add to them. Every other
    ''' collection stays Nothing unless a test sets it.
    ''' </summary>
    Private Class Catalog
        Implements ICatalog
        Public Property Guid As String Implements ICatalog.Guid
        Public Property Name As String Implements ICatalog.Name
        Public Property DataSource As IDataSource Implements ICatalog.DataSource
        Public Property Items As IEnumerable(Of IBusinessItem) Implements ICatalog.Items
        Public Property Tables As New List(Of ITable) Implements ICatalog.Tables
        Public Property Joins As New List(Of IJoin) Implements ICatalog.Joins
        Public Property Snowflakes As IEnumerable(Of ISnowflake) Implements ICatalog.Snowflakes
        Public Property Authorizations As IEnumerable(Of IAuthorization) Implements ICatalog.Authorizations
    End Class

    ''' <summary>Sales -> Customers -> Countries, and Sales -> Products.</summary>
    Private Shared Function SalesCatalog() As Catalog
        Dim cat As New Catalog With {.Name = "Sales"}
        Dim names = {"Sales", "Customers", "Countries", "Products"}
        For Each name In names
            ' Each alias is the first two letters of the name: Sa, Cu, Co and Pr. These are all
            ' distinct, so joins can name tables by alias; a name shorter than two characters
            ' would make Substring throw.
            cat.Tables.Add(New ValmeZo.CommonTable With {.TableName = name, .TableAlias = name.Substring(0, 2), .Catalog = cat})
        Next
        ' The pairs index into names: (0, 1) is Sales–Customers, (1, 2) is Customers–Countries and
        ' (0, 3) is Sales–Products.
        For Each pair In {(0, 1), (1, 2), (0, 3)}
            ' Joins refer to their tables only through aliases, and both the tables and the joins
            ' point back at cat, which is how the lookups find one another.
            cat.Joins.Add(New ValmeZo.JoinBase With {.TableAlias1 = cat.Tables(pair.Item1).TableAlias, .TableAlias2 = cat.Tables(pair.Item2).TableAlias, .Catalog = cat})
        Next
        Return cat
    End Function

    <Fact>
    Public Sub TheWayToATableGoesThroughTheJoinsInOrderFromTheCentralTable()
        Dim cat = SalesCatalog()
        ' Single throws unless exactly one table is central. Sales is the only table never named
        ' as TableAlias2.
        Dim central = cat.CentralTables().Single()
        Assert.Equal("Sales", central.TableName)
        ' Table 2 is Countries, so the expected path is Sales→Customers and then
        ' Customers→Countries, in that order.
        Dim path = central.JoinsWithPathTo(cat.Tables(2)).ToList()
        Assert.Equal({"Customers", "Countries"}, path.Select(Function(j) j.Table2().TableName))
        ' Products appears only as TableAlias2, and the test expects joins not to be walked
        ' backwards, so no path leads from it to Sales.
        Assert.Empty(cat.Tables(3).JoinsWithPathTo(cat.Tables(0)))
    End Sub

    <Fact>
    Public Sub BusinessItemsAreNamedByTheirGuidsAndBack()
        Dim cat = SalesCatalog()
        Dim amount As New Item With {.Name = "Amount", .Guid = "g1"}
        ' Amount sits inside a folder item, so the name lookup has to search nested Items as well
        ' as the catalogue's top level.
        cat.Items = {New Item With {.Name = "Folder", .Guid = "f", .Items = {amount}}}
        Dim expression = "[Amount] * 2 + @RATE".ToExpression(cat)
        ' The bracketed business item name becomes its Guid, while the @RATE variable and the
        ' arithmetic are left as written.
        Assert.Equal("[g1] * 2 + @RATE", expression.SydadexSqlWithGuids())
        ' The reverse mapping, from Guid back to name.
        Assert.Equal("[Amount] * 2", "[g1] * 2".ToExpression(cat).SydadexSqlWithoutGuids())
        Assert.Same(amount, "[Amount]".ToExpression(cat).BusinessItem())
        ' SqlVariables lists only the @ names: @RATE here, not [Amount].
        Assert.Equal({"@RATE"}, expression.SqlVariables())
    End Sub

    <Fact>
    Public Sub AFileHeaderIsReadBackAsItWasWritten()
        Dim header As New ExpressionDictionary
        header.SetItemOrNull("Title", "It's here")
        ' One string holding a quote and one integer, so the round trip checks both quoting and
        ' the value's type.
        header.SetItemOrNull("Order", 3)
        ' The header is written ahead of the body. YamlHeader takes only the header part, and
        ' RemoveYamlHeader must give back the body unchanged, trailing line feed included.
        Dim text = header.SydadexXmlHeader() & "Body" & vbLf
        Dim read = text.YamlHeader().ReadExpressionDictionaryHeader()
        Assert.Equal("It's here", read.GetItem(Of String)("Title"))
        Assert.Equal(3, read.GetItem(Of Integer)("Order"))
        Assert.Equal("Body" & vbLf, text.RemoveYamlHeader())
    End Sub

    Public Class HeaderObject
        Public Property Title As String
        Public Property Tags As List(Of String)
    End Class

    <Fact>
    Public Sub AnObjectKeptInAHeaderIsReadBackAsItWasWritten()
        ' A folder name built from a new Guid keeps runs apart; the Finally block deletes it with
        ' everything inside.
        Dim folder As New IO.DirectoryInfo(IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N")))
        Dim item As New HeaderObject With {.Title = "It's here", .Tags = New List(Of String) From {"a", "b"}}
        Try
            ' Objects are saved both on a folder and on a single file location, and each round
            ' trip must keep the list of tags as well as the title.
            folder.SaveObject(item)
            Dim kept = folder.ReadObject(Of HeaderObject)()
            Assert.Equal("It's here", kept.Title)
            Assert.Equal({"a", "b"}, kept.Tags)
            Dim file As New ValmeZo.FileLocation(folder.Combine("page.md"))
            ValmeZo.ExtensionesDeFileLocation.SaveObject(file, item)
            Dim read = ValmeZo.ExtensionesDeFileLocation.ReadObject(Of HeaderObject)(file)
            Assert.Equal("It's here", read.Title)
            Assert.Equal({"a", "b"}, read.Tags)
        Finally
            folder.Delete(True)
        End Try
    End Sub

    <Fact>
    Public Sub AGenericDataSourceTakesItsConnectionStringAsText()
        ' A generic source keeps whatever connection text it is given, without building one from
        ' parts.
        Dim ds As IDataSource = New DatasourceGeneric With {.ConnectionString = "Dsn=x"}
        Assert.Equal("Dsn=x", ds.ConnectionString)
    End Sub

    Public Class SessionRow
        ''' <summary>
        ''' An auto-increment key is expected to come out as INT IDENTITY(1, 1) NOT NULL with its
        ''' own PK_ constraint.
        ''' </summary>
        <PrimaryKey(AutoIncrement:=True)>
        Public Property SessionId As Integer
        Public Property UserName As String
    End Class

    Public Class EventRow
        <PrimaryKey(AutoIncrement:=True)>
        Public Property EventId As Integer
        ''' <summary>
        ''' A nullable Date is expected as DATETIME2 NULL.
        ''' </summary>
        Public Property EndDate As Date?
        ''' <summary>
        ''' The reference to another entity gets no column in CREATE TABLE. It is recorded as a
        ''' relation, and an ALTER TABLE adds a SessionId column named after the related type's key.
        ''' </summary>
        Public Property Session As SessionRow
    End Class

    <Fact>
    Public Sub AnEntityTableIsCreatedWithItsKeyAndGetsTheColumnsOfItsRelations()
        Dim ddl = DB.CreateOrAlterTableOf(GetType(EventRow))
        Assert.Contains("CREATE TABLE [EventRow] ([EventId] INT IDENTITY(1, 1) NOT NULL, [EndDate] DATETIME2 NULL, CONSTRAINT [PK_EventRow] PRIMARY KEY ([EventId]))", ddl)
        Assert.Contains("ALTER TABLE [EventRow] ADD [SessionId] INT NULL", ddl)
        Assert.Equal("Session", DB.EntityTypeOf(GetType(EventRow)).Relations.Single().Name)
        ' SelectCount only builds text: the condition is placed after WHERE as it was given, and
        ' the table is named after the type.
        Assert.Equal("SELECT COUNT(*) FROM [SessionRow] WHERE UserName IS NULL", DB.SelectCount(Of SessionRow)("UserName IS NULL"))
    End Sub

End Class
