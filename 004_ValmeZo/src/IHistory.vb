' Declares startup-history data, the current-version lookup, startup bookkeeping and persistence.
Imports Sydadex.Sql

Public Interface IHistory

    Property LastSessionGuid As String
    Property FirstStartupDate As Date
    Property LastStartupDate As Date
    Property StartupsCount As Integer
    Property InstalledVersions As IEnumerable(Of HistoricVersion)
    ReadOnly Property CurrentVersion As HistoricVersion
    Sub OnStartup()
    Sub Save()

End Interface
