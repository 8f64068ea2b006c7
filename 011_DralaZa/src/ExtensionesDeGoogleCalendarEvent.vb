' Marks Google Calendar event summaries with a success or failure emoji plus a space, reads that
' mark back and strips it to recover the plain summary.
Imports System.Runtime.CompilerServices
Imports Google.Apis.Calendar.v3.Data
Imports ValmeZo

Module ExtensionesDeGoogleCalendarEvent

    <Extension>
    Public Function GetSummaryWithoutSuccessPrefix(e As [Event]) As String

        Dim pattern As String
        ' The pattern is the prefix plus a space, so "<true emoji> Backup" yields Backup, and a
        ' summary without a prefix comes back whole.
        If e.Summary.StartsWith(True.ToEmoji()) Then

            pattern = $"{True.ToEmoji()} {{0}}"

        ElseIf e.Summary.StartsWith(False.ToEmoji()) Then

            pattern = $"{False.ToEmoji()} {{0}}"

        Else

            pattern = "{0}"

        End If

        Return e.Summary.UnFormat(pattern).First()

    End Function

    <Extension>
    Public Sub SetSuccessPrefix(e As [Event], isSuccess As Boolean)
        ' An existing prefix is kept, so calling this twice stacks two prefixes.
        e.Summary = $"{isSuccess.ToEmoji()} {e.Summary}"
    End Sub

    <Extension>
    Public Function IsSuccess(e As [Event]) As Boolean
        Return e.Summary.StartsWith(True.ToEmoji())
    End Function

End Module
