Imports ValmeZo
Imports Sydadex.Sql

Public Class SendLogMailAction
    Inherits EngineAction

    Private ReadOnly Job As JobAction

    Public Sub New(job As JobAction)
        Me.Job = job
    End Sub

    '''<summary>
    '''Indica que se genera un correo en la ejecución del Job con la traza del log,
    '''sea o no un fallo la ejecución del JOB. En este segundo caso sólo envía email
    ''' </summary>
    Protected Overrides Sub Invoke(jobEngine As EngineContext, logger As SydadexLogger)

        Dim error_encontrado = Job.Exception IsNot Nothing

        ' And binds tighter than Or: mail goes out when SendLogTo is set, or when the job
        ' failed and OnFailureSendLogTo is set.
        If Job.SendLogTo IsNot Nothing Or error_encontrado And Job.OnFailureSendLogTo IsNot Nothing Then
            Dim log = Job.LogFile(jobEngine)

            ' A missing log file is only reported; the mails are still sent.
            If log Is Nothing Then logger.WriteLine(Language.Literals.ThisLogHasNotBeenSaved)

            Dim subj = Job.Name
            If error_encontrado Then subj &= " (ERROR)"

            Dim cuerpo_log As MailContent = Nothing

            cuerpo_log = Job.LogContent

            If Job.SendLogTo IsNot Nothing Then
                ' Se realiza el envío del log sin tener en cuenta que hay un error o no,
                ' porque se ha indicado que se envíe siempre el Log al destinatario.
                Dim mail = New SendMailAction With {
                        .ToAddresses = Job.SendLogTo,
                        .Subject = subj.ToExpression,
                        .Content = cuerpo_log
                    }
                jobEngine.Execute(mail)
            End If

            ' Si hay error y hay un destinatario de fallos diferente de los notificados
            ' de forma general como SendLogTo.
            If error_encontrado And Job.OnFailureSendLogTo IsNot Nothing Then
                Dim mail = New SendMailAction With {
                        .ToAddresses = Job.OnFailureSendLogTo,
                        .Subject = subj.ToExpression,
                        .Content = cuerpo_log
                    }
                jobEngine.Execute(mail)
            End If


        End If

    End Sub

    ''' <summary>
    ''' Only SendLogTo recipients are shown; failure recipients are left out.
    ''' </summary>
    Public Overrides Function ToString() As String
        If Job.SendLogTo IsNot Nothing Then
            Return String.Format(Language.Literals.SendEmailParameterBetweenParentheses,
                                 String.Join(", ", Job.SendLogTo))
        End If
        Return Language.Literals.SendEmail
    End Function


End Class
