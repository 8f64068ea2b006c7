Imports Google.Apis.Auth.OAuth2
Imports Google.Apis.Calendar.v3
Imports Google.Apis.Calendar.v3.Data
Imports Google.Apis.Services
Imports Google.Apis.Util
Imports Google.Apis.Util.Store
Imports ValmeZo
Imports Sydadex.Sql

Public Class GoogleCalendar
    Implements IGoogleCalendar

    ''' <summary>
    ''' Identificador del calendario required for performing reads and writes
    ''' </summary>
    <IgnoreItem>
    Public Property CalendarID As String Implements IGoogleCalendar.CalendarID

    ''' <summary>
    ''' Client id and secret that AskCredentials passes to the authorization broker as
    ''' ClientSecrets.
    ''' </summary>
    Const SydadexCalendarAPIClientId = "[CLIENT ID]"
    Const SydadexCalendarAPIClientSecret = "[CLIENT SECRET]"

    ''' <summary>
    ''' Maps the event to a timed Google event (start and end both use DateTime, never an all-day
    ''' Date) and returns the id Google assigns on insert.
    ''' </summary>
    Public Function CreateEvent([event] As IGoogleCalendarEvent) As String Implements IGoogleCalendar.CreateEvent
        Dim evnt As New [Event] With {
                .Summary = [event].Title,
                .Description = [event].Description,
                .Start = New EventDateTime With {.DateTime = [event].StartDate},
                .End = New EventDateTime With {.DateTime = [event].EndDate}
            }
        ' The Success flag travels inside the summary text; GoogleCalendarEvent reads it back with
        ' IsSuccess and strips it with GetSummaryWithoutSuccessPrefix.
        evnt.SetSuccessPrefix([event].Success)
        ' The service is built outside the Try, so an unconfigured device surfaces its own
        ' not-configured exception here instead of the could-not-create message.
        Dim req = CreateCalendarService().Events.Insert(evnt, Me.CalendarID)
        Try
            Return req.Execute.Id
        Catch ex As Exception
            Throw New SydadexException(Language.Literals.CouldNotCreateEventInGoogleCalendar, ex)
        End Try
    End Function

    ''' <summary>
    ''' Errors come from GetGoogleEvent, already wrapped as CouldNotObtainEventInfo.
    ''' </summary>
    Public Function GetEvent(eventId As String) As IGoogleCalendarEvent
        Return New GoogleCalendarEvent(Me.GetGoogleEvent(eventId))
    End Function

    ''' <summary>
    ''' Finds an event by approximate start and title and returns Nothing when none fits; unlike
    ''' CreateEvent, a missing configuration here is wrapped as CouldNotObtainEventInfo because the
    ''' service is built inside the Try.
    ''' </summary>
    Public Function GetEvent(startTime As Date, title As String) As IGoogleCalendarEvent
        Try
            Dim request = CreateCalendarService.Events.List(Me.CalendarID)
            ' The ±10 minute window only narrows the list request; the exact match is decided
            ' below.
            request.TimeMin = startTime.AddMinutes(-10)
            request.TimeMax = startTime.AddMinutes(10)
            For Each tmp In request.Execute.Items
                ' Title match is a case-sensitive substring test, and the first hit in list order
                ' wins; all-day events have no DateTime and are skipped.
                If tmp.Summary IsNot Nothing AndAlso tmp.Summary.Contains(title) Then
                    If tmp.Start.DateTime.HasValue Then
                        ' Start must be within one second: for a startTime of 10:00:00, an event
                        ' at 10:00:00.5 matches, while one at 10:05 is listed but rejected.
                        If (tmp.Start.DateTime.Value.Subtract(startTime).TotalSeconds).Absolute < 1 Then
                            Return New GoogleCalendarEvent(tmp)
                        End If
                    End If
                End If
            Next
            Return Nothing
        Catch ex As Exception
            Throw New SydadexException(Language.Literals.CouldNotObtainEventInfo, ex)
        End Try
    End Function

    Public Function GetGoogleEvent(eventId As String) As [Event]
        Try
            Return CreateCalendarService.Events.Get(Me.CalendarID, eventId).Execute
        Catch ex As Exception
            Throw New SydadexException(Language.Literals.CouldNotObtainEventInfo, ex)
        End Try
    End Function

    Public Sub DeleteEvent(eventId As String)
        Try
            CreateCalendarService.Events.Delete(Me.CalendarID, eventId).Execute()
        Catch ex As Exception
            Throw New SydadexException(Language.Literals.CouldNotDeleteTheEvent, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Each read goes through UserCredentials, which reruns authorization from the stored token;
    ''' Nothing when no token files exist.
    ''' </summary>
    Public Shared ReadOnly Property CurrentAccessToken As String
        Get
            Return UserCredentials?.Token?.AccessToken
        End Get
    End Property

    Public Shared ReadOnly Property CurrentTokenGenerationDate As Date
        Get
            ' With no credentials the null-conditional yields Nothing and Date.MinValue is
            ' returned; otherwise the UTC issue time is converted to local time.
            Return If(UserCredentials?.Token.IssuedUtc.ToLocalTime, Date.MinValue)
        End Get
    End Property

    ''' <summary>
    ''' Removing the token directory makes UserCredentials return Nothing, so HasCredentials becomes
    ''' False and CreateCalendarService throws.
    ''' </summary>
    Public Shared Sub DeleteCurrentToken()
        SydadexDirectories.CalendarTokenDirectory.DeleteIfExists
    End Sub

    ''' <summary>
    ''' Order matters: the old token is removed first, and the empty directory is recreated so the
    ''' FileDataStore in AskCredentials has a place to write; the empty store makes the broker run a
    ''' fresh authorization.
    ''' </summary>
    Public Shared Sub CreateNewToken()
        DeleteCurrentToken()
        SydadexDirectories.CalendarTokenDirectory.CreateIfNotExists
        AskCredentials()
    End Sub

    ''' <summary>
    ''' Blocks on .Result. The True argument makes FileDataStore treat the directory path as a full
    ''' path, and an expired token is refreshed synchronously before returning.
    ''' </summary>
    Private Shared Function AskCredentials() As UserCredential
        Dim user As UserCredential = GoogleWebAuthorizationBroker.AuthorizeAsync(
                 New ClientSecrets With {.ClientId = SydadexCalendarAPIClientId, .ClientSecret = SydadexCalendarAPIClientSecret},
                   {CalendarService.Scope.Calendar},
                   "user",
                   Threading.CancellationToken.None,
                   New FileDataStore(SydadexDirectories.CalendarTokenDirectory.FullName, True)).Result
        If user.Token.IsExpired(SystemClock.Default) Then
            Dim r = user.RefreshTokenAsync(Threading.CancellationToken.None).Result
        End If
        Return user
    End Function

    ''' <summary>
    ''' Not cached: each access re-authorizes from the stored files. It only does so when the
    ''' directory exists and holds at least one file (a non-zero Count converts to True), so a new
    ''' authorization is started only through CreateNewToken.
    ''' </summary>
    Friend Shared ReadOnly Property UserCredentials As UserCredential
        Get
            Dim dir = SydadexDirectories.CalendarTokenDirectory
            If dir.ExistsNow AndAlso dir.GetFiles.Count Then
                Return AskCredentials()
            End If
            Return Nothing
        End Get
    End Property

    Public Shared Function HasCredentials() As Boolean
        Return UserCredentials IsNot Nothing
    End Function

    ''' <summary>
    ''' Passing the credential as HttpClientInitializer makes every request from the service carry
    ''' its access token.
    ''' </summary>
    Public Shared Function CreateCalendarService() As CalendarService
        Dim credentials = UserCredentials
        If credentials Is Nothing Then
            Throw New SydadexException(Language.Literals.ThisDeviceNotConfiguredToUseGoogleCalendarService)
        End If
        Return New CalendarService(New BaseClientService.Initializer With {
            .HttpClientInitializer = credentials,
            .ApplicationName = "Sydadex Calendar"
        })
    End Function

End Class
