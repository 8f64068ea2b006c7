Imports System.IO
Imports System.Net.Mail
Imports System.Xml.Serialization
Imports ValmeZo
Imports Sydadex.Sql

''' <summary>
''' Enviar un email a la dirección especificada. Se basa en los datos de una cuenta
''' de correo específica de sydadex registrada: SmtpAccount
''' 
''' Uso:
''' 
'''    engine.Execute(New SendMailAction With
''' {
'''     .ToAddresses = Job.SendLogTo,
'''     .Subject = subj.ToExpression,
'''     .Content = cuerpo_log
'''  })
''' 
''' </summary>
<SDL("SEND MAIL")>
<Category("Correo electrónico")>
Public Class SendMailAction
    Inherits EngineAction

    Public Property Enabled As IExpression(Of Boolean)
    Public Property Subject As IExpression(Of String)
    Public Property ToAddresses As IEnumerable(Of String)
    Public Property CcAddreses As IEnumerable(Of String)
    Public Property BccAddreses As IEnumerable(Of String)

    ''' <summary>
    ''' Puede ser null para enviar directamente el fichero
    ''' </summary>
    Public Property Content As IExpression(Of String)

    Public Property Attachments As IEnumerable(Of MailAttachment)

    ''' <summary>
    ''' Replaced on each enabled Invoke and left untouched when Enabled is false, so the built
    ''' message can be inspected even when sending is skipped under testing.
    ''' </summary>
    <NoSerialize>
    Public ReadOnly Property MailMessage As MailMessage

    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)
        ' A missing Enabled expression means the mail is always sent.
        If Enabled Is Nothing OrElse Enabled.Evaluate(engine) Then
            Dim Account As SmtpAccount = engine?.MailAccount
            If Account Is Nothing Then
                Throw New SydadexException(Language.Literals.ItIsNeededSmtpAccountToSendEmail)
            End If
            Dim SmtpClient = Account.SmtpClient()

            ' Crear el mensaje
            Me._MailMessage = New MailMessage With
            {
                .Subject = Subject.Evaluate(engine),
                .IsBodyHtml = True,
                .Body = Content?.Evaluate(engine)
            }

            ' To Addresses
            If ToAddresses IsNot Nothing Then _
                 ToAddresses.ToList.ForEach(Sub(s) MailMessage.To.Add(New MailAddress(s)))

            ' Cc Addresses
            If CcAddreses IsNot Nothing Then _
                CcAddreses.ToList.ForEach(Sub(s) MailMessage.CC.Add(New MailAddress(s)))

            ' BCC Addresses
            If BccAddreses IsNot Nothing Then _
                BccAddreses.ToList.ForEach(Sub(s) MailMessage.Bcc.Add(New MailAddress(s)))

            ' Every address has already passed through the MailAddress constructor, which
            ' throws on an empty or malformed address, so a bad address fails before anything
            ' is sent.
            MailMessage.From = Account.FromMailAdress(engine)

            If Attachments IsNot Nothing Then
                For Each adjunto In Me.Attachments
                    ' Each attachment's stream is produced here, before the send, by
                    ' evaluating its source against the engine.
                    MailMessage.Attachments.Add(
                            adjunto.Attachment(engine)
                        )
                Next
            End If

            Try
                If Not CurrentDomain.IsTesting Then
                    SmtpClient.Send(MailMessage)
                    logger.WriteLine(Language.Literals.EmailSended)
                Else
                    logger.WriteLine(Language.Literals.EmailNotSendedParenthesesBecauseIsTesting)
                End If
            Catch ex As SmtpException
                ' Only SmtpException is wrapped, and only one level is unwrapped: its inner
                ' exception, usually the more specific network error, supplies the message.
                Dim mostInnerException As Exception = If(ex.InnerException Is Nothing, ex, ex.InnerException)
                Throw New SydadexException(
                    String.Format(Language.Literals.ErrorWhileSendingEmailParameterBetweenParentheses_,
                                  mostInnerException.Message), mostInnerException)
            End Try

        End If

    End Sub


End Class

''' <summary>
''' Permite adjuntar informes generados a correos electrónicos para su envío
''' </summary>
Public Class MailAttachment
    ' Sólo permite especificar una posibilidad
    ' Conteniendo un objeto con el fin de que
    ' construir los objetos sea muy sencillo con C#
    Private ReadOnly Content As IActionAttachment
    ''' <summary>
    ''' Set only by the FileInfo constructor; Extension relies on it for file attachments.
    ''' </summary>
    Private ReadOnly File As FileInfo

    Public Sub New(ByVal xdoc As XDocument, ByVal name As String)
        Content = New XDocumentAttachment(xdoc, name)
    End Sub

    Public Sub New(ByVal sourceFile As FileInfo)
        File = sourceFile
        Content = New FileAttachment(sourceFile)
    End Sub

    Public Sub New(ByVal excel As ExcelAction)
        Content = excel
    End Sub

    ''' <summary>
    ''' Crea el MailAttachment a partir del objeto
    ''' </summary>
    Public Function Attachment(jobEngine As EngineContext) As Attachment
        Dim str = Me.Content.Stream(jobEngine)
        ' An unnamed attachment is sent as "attachment" plus the extension, e.g.
        ' attachment.html.
        Dim name = If(Me.Content.Name.IsNullOrEmpty, "attachment", Me.Content.Name)
        Return New Attachment(str, $"{name}.{Extension()}")
    End Function

    ''' <summary>
    ''' Devuelve la extensión que deberá tener el fichero adjunto
    ''' </summary>
    Public Function Extension() As String
        ' Order matters: Excel and XDocument content are checked before the file, and an .sql
        ' file takes xlsx or html from the action it holds rather than its own extension; any
        ' other file keeps its extension, e.g. report.csv gives csv.
        If TypeOf Content Is ExcelAction Then
            Extension = "xlsx"
        ElseIf TypeOf Content Is XDocumentAttachment Then
            Extension = "html"
        ElseIf File?.EsSql Then
            If File.IsEngineAction(Of ExcelAction) Then
                Extension = "xlsx"
            Else
                Extension = "html"
            End If
        ElseIf File IsNot Nothing Then
            Extension = File.Extension.TrimStart("."c)
        Else
            Throw New NotImplementedException
        End If
    End Function
End Class


Public Class MailContent
    Public ReadOnly Data As String

    Public Sub New(ByVal file As FileInfo)
        ' The file is read once here, so later changes to it do not reach the mail.
        Data = file.ReadAllText
    End Sub

    Public Sub New(ByVal cadena As String)
        Data = cadena
    End Sub

    Public Function ToDictionary(engine As EngineContext) As Dictionary
        Dim dic As New Dictionary
        ' Always tagged text/plain, whatever Data holds.
        dic.Add("type", "text/plain")
        dic.Add("value", Data)

        Return dic
    End Function

End Class
