' Runs a named job of engine actions and records the run as a CalendarEvent that is queued whether
' the job succeeds or fails. JobAction logs its configured actions and runs the base SubActions.
' On failure it sets IsError and, if SendLogTo has addresses, sends the log at once before
' rethrowing. SendLogMailAction keeps a reference to its JobAction and reads IsError, the marks
' and LogContent only when it runs. It then hands the mail to SendMailAction, which builds and
' sends an HTML message through the engine's SMTP account.
Imports Sydadex.Sql
Imports ValmeZo

<SDL("JOB"), Category("Ejecución")>
Public Class JobAction
    Inherits EngineAction
    Implements IBackableAction

    Public Property BackupEnabled As Boolean = True Implements IBackableAction.BackupEnabled
    Public Property Name As String = "JobName"
    Public Property LogContent As Sydadex.Sql.IExpression(Of String)
    Public Property SendLogTo As List(Of String)
    Public Property OkMark As String = String.Empty
    Public Property ErrorMark As String = " (ERROR)"
    <NoSerialize>
    Public Property IsError As Boolean = False
    <Content>
    Public Property Actions As IEnumerable(Of EngineAction)
    Public Property MailToAddreses As IEnumerable(Of String)

    Protected Overrides Sub Invoke(ByVal engine As ValmeZo.EngineContext, ByVal logger As ValmeZo.SydadexLogger)
        ' The event's start time is taken before any logging or validation, so EndDate minus
        ' StartDate covers the whole run.
        Dim jobControl As New CalendarEvent() With
        {
            .Name = Name,
            .StartDate = Date.Now,
            .Session = CalendarSession.Current
        }


        logger.WriteLine("Job name: " & Name)
        logger.WriteLine("Actions: ")

        For Each a In Actions.EmptyIfNull
            logger.WriteLine("  " & a.ToString)
        Next

        ' EmptyIfNull turns a Nothing Actions into zero items, so ContainsNull is only reached
        ' when Actions has at least one entry.
        If Actions.EmptyIfNull.Count = 0 Then
            logger.WriteLine("  " & Language.Literals.ThisJobHasNoActionDefined)
        ElseIf Actions.ContainsNull Then
            Throw New SydadexException(Language.Literals.UnknownActionExists)
        End If

        logger.WriteLine(String.Empty)

        ' Reset so a reused instance does not carry an earlier failure into the mail subject
        ' chosen by SendLogMailAction.
        IsError = False
        Try
            MyBase.SubActions.EmptyIfNull.Execute(engine)
        Catch ex As Exception
            IsError = True
            jobControl.ErrorMessage = ex.Message
            If Me.SendMail Then
                Call New SendLogMailAction(Me).TryExecute(engine)
            End If
            Throw
        Finally
            ' Runs on both success and failure, so every run queues exactly one event with its end
            ' time and error flag.
            jobControl.IsError = IsError
            jobControl.EndDate = Date.Now
            CalendarQueue.TryEnqueue(jobControl)
        End Try
    End Sub

    Friend Function SendMail() As Boolean
        ' A Nothing or empty SendLogTo both count as zero addresses, so no log mail is sent.
        Return Me.SendLogTo.EmptyIfNull.Count > 0
    End Function

    Public Overrides Function ToString() As String
        ' Falls back only when Name is Nothing; an empty Name is returned as is.
        Return If(Name, MyBase.ToString)
    End Function

    Protected Overrides Iterator Function CreateActions() As IEnumerable(Of EngineAction)

        For Each a In Me.Actions.EmptyIfNull
            Yield a
        Next

        ' Appends the log mail after the configured actions so it runs last.
        If Me.SendMail Then
            Yield New SendLogMailAction(Me)
        End If
    End Function

End Class

Public Class SendLogMailAction
    Inherits EngineAction

    Private ReadOnly Job As JobAction

    Sub New(job As JobAction)
        MyBase.New
        Me.Job = job
    End Sub

    Protected Overrides Sub Invoke(jobEngine As ValmeZo.EngineContext, logger As ValmeZo.SydadexLogger)

        ' Read at run time, so the subject reflects the outcome of the actions that ran before
        ' this one.
        Dim isError As Boolean = Job.IsError

        If Job.SendMail Then

            ' A missing log file only adds a line to the log; the mail is still sent.
            If Job.LogFile(jobEngine) Is Nothing Then
                logger.WriteLine(Language.Literals.ThisLogHasNotBeenSaved)
            End If

            Dim subject As String = Me.Job.Name
            ' With Name "Nightly", a failed run gives subject "Nightly (ERROR)", while a
            ' successful run with the default empty OkMark gives "Nightly".
            If isError Then
                subject &= Me.Job.ErrorMark
            Else
                subject &= Me.Job.OkMark
            End If

            Dim content As Sql.IExpression(Of String) = Nothing
            content = Me.Job.LogContent
            jobEngine.Execute(New SendMailAction With
                              {
                                .ToAddresses = Me.Job.SendLogTo,
                                .Subject = subject.ToExpression(Of String),
                                .Content = content
                              })
        End If
    End Sub

    Public Overrides Function ToString() As String
        ' An empty but non-Nothing list still takes this branch, with an empty address list inside
        ' the format.
        If Job.SendLogTo IsNot Nothing Then
            Return String.Format(Language.Literals.SendEmailParameterBetweenParentheses, String.Join(", ", Job.SendLogTo))
        End If
        Return Language.Literals.SendEmail
    End Function

End Class

<SDL("SEND MAIL"), Category("Correo electrónico")>
Public Class SendMailAction
    Inherits EngineAction

    Property Enabled As Sydadex.Sql.IExpression(Of Boolean)
    Property Subject As Sydadex.Sql.IExpression(Of String)
    Property ToAddresses As IEnumerable(Of String)
    Property CcAddreses As IEnumerable(Of String)
    Property BccAddreses As IEnumerable(Of String)
    Property Content As Sydadex.Sql.IExpression(Of String)
    <NoSerialize>
    Property SentMessage As Net.Mail.MailMessage

    Protected Overrides Sub Invoke(ByVal engine As ValmeZo.EngineContext, ByVal logger As ValmeZo.SydadexLogger)

        ' A Nothing Enabled means the mail is always sent; otherwise the expression decides each
        ' time.
        If Me.Enabled Is Nothing OrElse Me.Enabled.Evaluate(engine) Then

            Dim acc As Common.SmtpAccount = engine?.MailAccount
            If acc Is Nothing Then
                Throw New SydadexException(Language.Literals.ItIsNeededSmtpAccountToSendEmail)
            End If

            Dim client As Net.Mail.SmtpClient = acc.SmtpClient

            Dim msg As New Net.Mail.MailMessage With
                {
                    .Subject = Me.Subject.Evaluate(engine),
                    .IsBodyHtml = True,
                    .Body = Me.Content?.Evaluate(engine)
                }

            If Me.ToAddresses IsNot Nothing Then
                ' Each string is parsed into a MailAddress, so one malformed address throws before
                ' anything is sent.
                Me.ToAddresses.ToList.ForEach(Sub(s) msg.To.Add(New Net.Mail.MailAddress(s)))
            End If
            If Me.CcAddreses IsNot Nothing Then
                Me.CcAddreses.ToList.ForEach(Sub(s) msg.CC.Add(New Net.Mail.MailAddress(s)))
            End If
            If Me.BccAddreses IsNot Nothing Then
                Me.BccAddreses.ToList.ForEach(Sub(s) msg.Bcc.Add(New Net.Mail.MailAddress(s)))
            End If
            msg.From = acc.FromMailAdress(engine)

            Try
                If Not CurrentDomain.IsTesting Then
                    client.Send(msg)
                    logger.WriteLine(Language.Literals.EmailSended)
                Else
                    logger.WriteLine(Language.Literals.EmailNotSendedParenthesesBecauseIsTesting)
                End If
                ' Set in testing mode too, so the built message can be inspected even though it
                ' was not sent.
                Me.SentMessage = msg
            Catch ex As Net.Mail.SmtpException
                ' Uses the inner exception when there is one, so its message appears in the error
                ' and it is kept as the cause.
                Dim relevant As Exception = If(ex.InnerException, ex)
                Throw New SydadexException(String.Format(Language.Literals.ErrorWhileSendingEmailParameterBetweenParentheses_, relevant.Message), relevant)
            End Try
        End If
    End Sub

End Class
