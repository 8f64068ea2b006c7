' Carries a path, a name and report text, all as strings.
Imports Sydadex.Sql

<SDL("SAVE ANALYSIS REPORT")>
Public Interface ISaveAnalysisReport
    Property Path As String
    Property Name As String
    Property Report As String
End Interface
