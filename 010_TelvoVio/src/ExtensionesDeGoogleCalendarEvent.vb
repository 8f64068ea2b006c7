' Marks a calendar event as succeeded or failed by putting the marker that ToEmoji returns, plus a
' space, in front of its summary, checks for that marker, and strips it again to recover the bare
' summary.
Imports ValmeZo
Imports Google.Apis.Calendar.v3.Data

Friend Module ExtensionesDeGoogleCalendarEvent
    <Runtime.CompilerServices.Extension>
    Public Function GetSummaryWithoutSuccessPrefix(e As [Event]) As String
        Dim formater As String
        If e.Summary.StartsWith(ToEmoji(True)) Then
            formater = $"{ToEmoji(True)} {{0}}"
        ElseIf e.Summary.StartsWith(ToEmoji(False)) Then
            formater = $"{ToEmoji(False)} {{0}}"
        Else
            formater = "{0}"
        End If
        ' The first value UnFormat takes from the {0} slot is returned, which is the summary text
        ' after any marker and its space.
        Return e.Summary.UnFormat(formater).First()
    End Function
    <Runtime.CompilerServices.Extension>
    Public Sub SetSuccessPrefix(e As [Event], isSuccess As Boolean)
        e.Summary = $"{ToEmoji(isSuccess)} {e.Summary}"
    End Sub

    <Runtime.CompilerServices.Extension>
    Public Function IsSuccess(e As [Event]) As Boolean
        Return e.Summary.StartsWith(ToEmoji(True))
    End Function

End Module
