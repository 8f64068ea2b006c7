' Sends an email through the SendGrid v3 mail-send API by building a PostAction and executing it.
' PostAction turns the subject, sender, optional plain-text body and recipient lists into an
' expression dictionary for the JSON body, and sets a bearer Authorization header from ApiKey.
Imports System.Net
Imports ValmeZo
Imports Sydadex.Sql

<SDL("SENDGRID MAIL"), Category("Correo electrónico")>
Public Class SendGridAction
    Inherits EngineAction

    Public Property FromAddress As String
    Public Property DisplayName As String
    Public Property Address As Uri = "https://api.sendgrid.com/v3/mail/send".ToUri
    Public Property ApiKey As String = "[API KEY]"
    Public Property Subject As IExpression(Of String)
    Public Property ToAddresses As IEnumerable(Of String)
    Public Property CcAddresses As IEnumerable(Of String)
    Public Property BccAddreses As IEnumerable(Of String)
    Public Property Content As IExpression(Of String)

    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)
        PostAction(engine).Execute(engine)
    End Sub

    Function PostAction(engine As EngineContext) As PostAction
        Dim action As New PostAction
        action.Address = Me.Address
        action.Authorization = "Bearer " & Me.ApiKey
        action.ContentType = "application/json"

        action.Data = New ExpressionDictionary

        ' mail subject
        action.Data.Add("subject", CoreModule.SydadexSerialize(Subject.Evaluate(engine)).ToExpression)

        ' mail from
        Dim fromMailDic = CreateMailDic(Me.FromAddress, Me.DisplayName)
        action.Data.Add("from", fromMailDic.SydadexSerialize.ToExpression)

        ' mail content
        If Content IsNot Nothing Then
            Dim contentDic As New Dictionary
            contentDic.Add("type", "text/plain")
            contentDic.Add("value", Content.Evaluate(engine))
            ' The body becomes a one-item list because the API's content field is an array of
            ' type/value pairs.
            action.Data.Add("content", ("EXPRESSION_LIST " + New List(Of Dictionary)({contentDic}).SydadexSerialize).ToExpression)
        End If

        ' mail recipients
        Dim personalizations As New List(Of Dictionary)()
        Dim toDic = New Dictionary
        Dim ccDic = New Dictionary
        Dim bccDic = New Dictionary

        ' toRecipients
        If Me.ToAddresses IsNot Nothing Then
            toDic.Add("to", Me.ToAddresses.Select(Function(x) CreateMailDic(x)).ToList)
            personalizations.Add(toDic)
        End If
        ' ccRecipients
        If Me.CcAddresses IsNot Nothing Then
            ccDic.Add("cc", Me.CcAddresses.Select(Function(x) CreateMailDic(x)).ToList)
            personalizations.Add(ccDic)
        End If
        ' bccRecipients
        If Me.BccAddreses IsNot Nothing Then
            bccDic.Add("bcc", Me.BccAddreses.Select(Function(x) CreateMailDic(x)).ToList)
            personalizations.Add(bccDic)
        End If

        ' A nonzero count converts to True; when all three lists are Nothing the key is left out.
        If personalizations.Count Then
            action.Data.Add("personalizations", ("EXPRESSION_LIST " + personalizations.SydadexSerialize).ToExpression)
        End If

        Return action
    End Function

    ''' <summary>
    ''' The name key is added only when given, so recipients carry just an email.
    ''' </summary>
    Private Function CreateMailDic(address As String, Optional name As String = Nothing) As Dictionary
        Dim dic = New Dictionary
        dic.Add("email", address)
        If name IsNot Nothing Then
            dic.Add("name", name)
        End If
        Return dic
    End Function
End Class
