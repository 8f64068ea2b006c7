' Describes what a server reports for analysis: its address and its catalog, report, save, log and
' info locations, the signed-in user, version and domain details, a device GUID, syntax errors and
' BellaLinMinimumSupportedVersion. AccessibleTreeUrl, LogsUrl and InfoUrl are strings; the other
' URLs are Uri values.
Imports Sydadex.Sql

<SDL("SERVER")>
Public Interface IServerAnalysisInfo
    Property AccessibleTreeUrl As String
    Property Name As String
    Property ServerAddress As Uri
    Property CatalogsUrl As Uri
    Property ReportsUrl As Uri

    Property User As AuthenticatedUser

    Property SydadexServerVersion As String
    Property ActiveDirectoryRoot As String
    Property ServerDomainName As String
    Property IisUserDomainName As String

    Property DeviceGuid As String

    Property SaveReportUrl As Uri

    Property LogsUrl As String
    Property InfoUrl As String

    Property SintaxErrors As IEnumerable(Of String)
    Property BellaLinMinimumSupportedVersion As String
End Interface
