Imports Google.Apis.Calendar.v3.Data
Imports ValmeZo
Imports Sydadex.Sql

Public Class GoogleCalendarEvent
    Implements IGoogleCalendarEvent

    Public Property Id As String Implements IGoogleCalendarEvent.Id
    Public Property Title As String Implements IGoogleCalendarEvent.Title
    Public Property Description As String Implements IGoogleCalendarEvent.Description
    Public Property StartDate As Date Implements IGoogleCalendarEvent.StartDate
    Public Property EndDate As Date Implements IGoogleCalendarEvent.EndDate
    Public Property Success As Boolean Implements IGoogleCalendarEvent.Success

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Success and Title are both derived from the summary, so an event written by CreateEvent
    ''' reads back with its original title and flag.
    ''' </summary>
    Public Sub New(e As [Event])
        Me.Id = e.Id
        Me.Success = e.IsSuccess
        Me.Title = e.GetSummaryWithoutSuccessPrefix
        Me.Description = e.Description
        Me.StartDate = ToDate(e.Start)
        Me.EndDate = ToDate(e.End)
    End Sub

    ''' <summary>
    ''' Timed events use DateTime; all-day events carry only a Date string in yyyy-MM-dd form,
    ''' parsed invariantly to midnight of that day; a missing value gives Nothing, which is
    ''' Date.MinValue.
    ''' </summary>
    Private Shared Function ToDate(d As EventDateTime) As Date
        If d Is Nothing Then Return Nothing
        If d.DateTime.HasValue Then Return d.DateTime.Value
        If d.Date IsNot Nothing Then Return Date.ParseExact(d.Date, "yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture)
        Return Nothing
    End Function

    ''' <summary>
    ''' Builds an event from a row; Id is not read from the row and stays Nothing. StartDate and
    ''' Title are required.
    ''' </summary>
    Sub New(dr As DataRow)
        Me.StartDate = dr.GetItem(Of Date)("StartDate")
        Me.EndDate = dr.GetItem(Of Date)("EndDate")
        Me.Success = dr.GetItem(Of Boolean)("Success")
        Me.Title = dr.GetItem(Of String)("Title")
        Me.Description = dr.GetItem(Of String)("Description")
        If Me.StartDate.IsMinDate Then
            Throw New SydadexException(Language.Literals.ItIsNotPossibleToCreateTheGoogleEventBecauseIsNecessaryToSpecifyTheStartDateBetweenQuotes)
        End If
        ' The fallback runs after the start check, so EndDate can only copy a valid start, giving
        ' a zero-length event.
        If Me.EndDate.IsMinDate Then
            Me.EndDate = Me.StartDate
        End If
        If Me.Title Is Nothing Then
            Throw New SydadexException(Language.Literals.ItIsNotPossibleToCreateTheGoogleEventBecauseIsNecessaryToSpecifyTheTitleBetweenQuotes)
        End If
    End Sub

End Class
