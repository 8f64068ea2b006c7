' Runs the top-level block of a job: logs its name and action description, validates Actions, then
' executes SubActions. CreateActions supplies Actions plus a SendLogMailAction when SendLogTo has
' entries. A calendar event is queued at the start when CalendarSecretKey is set, and again in
' DoFinally. DoFinally also sends the log mail on error when recipients exist.
Imports Sydadex.Sql

<SDL("JOB"), Category("Ejecución")>
Public Class JobAction
    Inherits EngineAction
    Implements IBackableAction

    <DontSerializeDefaultValue, DefaultValue(True)>
    Public Property BackupEnabled As Boolean = True Implements IBackableAction.BackupEnabled

    Public Property Name As String = "JobName"

    Public Property LogContent As IExpression(Of String)

    Public Property SendLogTo As List(Of String)

    Public Property CalendarSecretKey As String

    Public Property OkMark As String = String.Empty
    Public Property ErrorMark As String = " (ERROR)"

    ''' <summary>
    ''' Sets how long after its start a queued event may end. With the default 6.0, the end limit is
    ''' StartDate plus six hours.
    ''' </summary>
    Public Property HoursDurationLimit As Double = 6.0

    <Content>
    Public Property Actions As IEnumerable(Of EngineAction)

    Public Property MailToAddreses As IEnumerable(Of String)

    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)
        If CalendarSecretKey IsNot Nothing Then
            TryEnqueueEvent()
        End If

        logger.WriteLine($"Job name: " & Name, MessageStyleEnum.Important)
        logger.WriteLine($"Actions: ")
        logger.WriteLine(ActionDescription)

        ' An empty or missing list is only logged. A list with a Nothing entry throws before
        ' anything executes.
        If Me.Actions.IsNullOrEmpty Then
            logger.WriteLine("  " & Language.Literals.ThisJobHasNoActionDefined, MessageStyleEnum.Important)
        ElseIf Actions.ContainsNull Then
            Throw New SydadexException(Language.Literals.UnknownActionExists)
        End If
        logger.WriteLine(String.Empty)

        ' EmptyIfNull keeps a missing SubActions collection from throwing here.
        SubActions.EmptyIfNull.Execute(engine)
    End Sub

    Public Overrides Sub DoFinally(engine As EngineContext)
        ' The base DoFinally runs first, then the event is queued, whether the job succeeded or
        ' failed.
        MyBase.DoFinally(engine)
        TryEnqueueEvent()

        ' Mail is sent only on error and only when SendLogTo has entries. TryExecute is used for
        ' the send.
        If IsError AndAlso MustSendMail() Then
            Call New SendLogMailAction(Me).TryExecute(engine)
        End If
    End Sub

    Private Sub TryEnqueueEvent()
        Dim evento = New EventEntity(Me)

        ' The end limit is derived from the event's StartDate plus HoursDurationLimit hours.
        evento.EndDateLimit = evento.StartDate.AddHours(HoursDurationLimit)
        evento.Session = SessionEntity.Current

        If CalendarSecretKey IsNot Nothing Then
            ' The calendar is attached only when a key is configured. Otherwise the event is
            ' queued without one.
            evento.Calendar = New CalendarEntity With {.SecretKey = CalendarSecretKey}
        End If

        CalendarQueue.TryEnqueue(evento)
    End Sub

    Friend Function MustSendMail() As Boolean
        ' A missing SendLogTo counts as empty, so no mail is sent.
        Return SendLogTo.EmptyIfNull.Count > 0
    End Function

    Public Overrides Function ToString() As String
        If Name IsNot Nothing Then
            Return Name
        Else
            Return MyBase.ToString
        End If
    End Function

    Protected Overrides Iterator Function CreateActions() As IEnumerable(Of EngineAction)
        For Each item In Me.Actions.EmptyIfNull
            Yield item
        Next

        ' The mail action is added after all configured actions.
        If MustSendMail() Then
            Yield New SendLogMailAction(Me)
        End If
    End Function
End Class
