' Builds an HTML e-mail and sends it through the engine's SMTP account when Enabled is absent or
' evaluates true. Subject and Content are expressions evaluated against the engine at run time.
' The three address lists fill To, CC and Bcc, and the sender comes from the account. In testing
' mode nothing is sent, but SentMessage is still recorded.
Imports System.Net.Mail
Imports Sydadex.Sql
<SDL("SEND MAIL")>
<Category("Correo electrónico")>
Public Class SendMailAction
    Inherits EngineAction

    ''' <summary>
    ''' Nothing means the mail is always sent.
    ''' </summary>
    Public Property Enabled As IExpression(Of Boolean)
    Public Property Subject As IExpression(Of String)
    Public Property ToAddresses As IEnumerable(Of String)
    Public Property CcAddreses As IEnumerable(Of String)
    Public Property BccAddreses As IEnumerable(Of String)
    Public Property Content As IExpression(Of String)

    <NoSerialize>
    Public Property SentMessage As MailMessage

    Protected Overrides Sub Invoke(ByVal engine As EngineContext, ByVal logger As SydadexLogger)
        If Enabled Is Nothing OrElse Enabled.Evaluate(engine) Then
            ' The null-conditional means a missing engine or account both end in the explicit
            ' exception below.
            Dim conf = engine?.MailAccount
            If conf Is Nothing Then Throw New SydadexException(Language.Literals.ItIsNeededSmtpAccountToSendEmail)

            Dim client As SmtpClient = conf.SmtpClient
            ' Subject is evaluated without a null check, so it must be set. Content may be
            ' Nothing, which passes Nothing as the body.
            Dim message As New MailMessage With {
                    .Subject = Subject.Evaluate(engine),
                    .IsBodyHtml = True,
                    .Body = Content?.Evaluate(engine)
                }
            If ToAddresses IsNot Nothing Then
                ' Each string goes through New MailAddress, so a malformed address throws
                ' FormatException before anything is sent.
                ToAddresses.ToList.ForEach(Sub(s) message.To.Add(New MailAddress(s)))
            End If
            If CcAddreses IsNot Nothing Then
                Me.CcAddreses.ToList.ForEach(Sub(s) message.CC.Add(New MailAddress(s)))
            End If
            If BccAddreses IsNot Nothing Then
                Me.BccAddreses.ToList.ForEach(Sub(s) message.Bcc.Add(New MailAddress(s)))
            End If
            message.From = conf.FromMailAdress(engine)
            Try
                If CurrentDomain.IsTesting = False Then
                    client.Send(message)
                    logger.WriteLine(Language.Literals.EmailSended)
                Else
                    logger.WriteLine(Language.Literals.EmailNotSendedParenthesesBecauseIsTesting)
                End If
                ' Reached after a real send or a testing-mode skip; a failed send leaves
                ' SentMessage unchanged.
                SentMessage = message
            Catch ex As SmtpException
                ' When an inner exception exists, it supplies both the message text and the inner
                ' exception of the wrapper.
                Dim e = If(ex.InnerException, ex)
                Throw New SydadexException(String.Format(Language.Literals.ErrorWhileSendingEmailParameterBetweenParentheses_, e.Message), e)
            End Try
        End If
    End Sub
End Class
