' Records a link test run: its dates, read-only duration and count, and per-link results marked
' not to serialize on one line.
Imports Sydadex.Sql

<SDL("TEST LINKS")>
Public Interface ITestLinksInfo
    Property StartDate As Date
    Property EndDate As Date
    ReadOnly Property Duration As Integer
    ReadOnly Property LinksCount As Integer
    <DontSerializeInOneLine>
    Property LinksResult As Sql.Dictionary

End Interface
