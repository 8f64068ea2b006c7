' Mails a finished job's log when the job's MustSendMail is set. It builds a SendMailAction with
' the job's recipients and log content and runs it on the same engine.
Imports Sydadex.Sql
Public Class SendLogMailAction
    Inherits EngineAction
    ReadOnly Job As JobAction
    Public Sub New(ByVal job As JobAction)
        Me.Job = job
    End Sub

    Protected Overrides Sub Invoke(ByVal jobEngine As EngineContext, ByVal logger As SydadexLogger)
        Dim isError = Job.IsError
        If Job.MustSendMail Then
            ' A missing log file only adds a notice line; the mail is still sent with LogContent.
            If Job.LogFile(jobEngine) Is Nothing Then
                logger.WriteLine(Language.Literals.ThisLogHasNotBeenSaved)
            End If
            Dim subject = Job.Name
            ' The subject is the job name followed by ErrorMark or OkMark, chosen by the IsError
            ' value read at the start.
            If isError Then
                subject &= Job.ErrorMark
            Else
                subject &= Job.OkMark
            End If
            Dim action As New SendMailAction
            action.ToAddresses = Job.SendLogTo
            ' SendMailAction takes expressions, so the plain subject string is converted first.
            action.Subject = subject.ToExpression(Of String)()
            action.Content = Job.LogContent
            jobEngine.Execute(action)
        End If

    End Sub
    Public Overrides Function ToString() As String
        Dim r As String
        ' With recipients, the description lists them joined by ", "; without any, a generic
        ' send-mail text is used.
        If Job.SendLogTo IsNot Nothing Then
            r = String.Format(Language.Literals.SendEmailParameterBetweenParentheses, String.Join(", ", Job.SendLogTo))
        Else
            r = Language.Literals.SendEmail
        End If
        Return r
    End Function
End Class
