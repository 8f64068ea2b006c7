' Friend record of startup history: last session, installed versions, first and last startup
' dates, and the startup count.
Imports Sydadex.Sql

<SDL("HISTORY")>
Friend Interface IHistory
    Property LastSessionGuid() As String
    Property InstalledVersions() As IEnumerable(Of HistoricVersion)
    Property FirstStartupDate() As DateTime
    Property LastStartupDate() As DateTime
    Property StartupsCount() As Integer
End Interface
