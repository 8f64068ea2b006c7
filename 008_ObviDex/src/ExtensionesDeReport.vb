' Flattens a sequence of report entries into the plain reports it holds. It descends recursively
' into containers, and a null sequence yields nothing.
Imports System.Runtime.CompilerServices
Imports Sydadex.Sql

Public Module ExtensionesDeReport

    <Extension>
    Public Iterator Function ActualReports(items As IEnumerable(Of IReportBase)) As IEnumerable(Of Report)
        For Each item In items.EmptyIfNull
            If TypeOf item Is Report Then
                Yield DirectCast(item, Report)
            ElseIf TypeOf item Is IReportContainer Then
                For Each actualReport In DirectCast(item, IReportContainer).Items.ActualReports
                    Yield actualReport
                Next
            End If
        Next
    End Function

End Module
