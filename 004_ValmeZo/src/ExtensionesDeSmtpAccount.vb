' Derives mail-sending settings from an SMTP account: network credentials from its user name and
' password, and a sender address whose display name may contain replacements resolved against an
' EngineContext.
Imports System.Net
Imports System.Net.Mail
Imports System.Runtime.CompilerServices

Public Module ExtensionesDeSmtpAccount

    <Extension()>
    Public Function NetworkCredentials(account As SmtpAccount) As NetworkCredential
        ' Credentials exist only when a user name is set, and a null or empty password becomes an
        ' empty string.
        If account IsNot Nothing AndAlso account.Username IsNot Nothing Then
            If Not String.IsNullOrEmpty(account.Password) Then
                Return New NetworkCredential(account.Username, account.Password)
            Else
                Return New NetworkCredential(account.Username, String.Empty)
            End If
        Else
            ' Returning Nothing here covers both a null account and an account without a user
            ' name.
            Return Nothing
        End If
    End Function

    <Extension()>
    Public Function FromMailAdress(MailAccount As SmtpAccount, engine As EngineContext) As MailAddress
        If MailAccount.FromAddress IsNot Nothing Then
            If MailAccount.DisplayName Is Nothing Then
                ' Without a display name, the address itself is shown as the sender's name. An
                ' invalid address makes the MailAddress constructor throw a FormatException.
                Return New MailAddress(MailAccount.FromAddress, MailAccount.FromAddress)
            Else
                ' The display name is passed through ApplyReplacements with the given engine
                ' context before use.
                Return New MailAddress(MailAccount.FromAddress, MailAccount.DisplayName.ApplyReplacements(engine))
            End If
        Else
            Return Nothing
        End If
    End Function

End Module
