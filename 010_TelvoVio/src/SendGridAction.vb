Imports ValmeZo
Imports Sydadex.Sql
''' <summary>
''' Invoke builds a PostAction carrying the SendGrid v3 mail JSON (subject, from, content,
''' personalizations) and executes it against the engine.
''' </summary>
<SDL("SENDGRID MAIL"), Category("Correo electrónico")>
Public Class SendGridAction
    Inherits EngineAction

    ''' <summary>
    ''' Email a partir del cual se envían los correos
    ''' </summary>
    Public Property FromAddress As String

    ''' <summary>
    ''' Nombre del remitente
    ''' </summary>
    Public Property DisplayName As String

    ''' <summary>
    ''' Default send endpoint; it can be overridden per action.
    ''' </summary>
    Public Property Address As Uri = "https://api.sendgrid.com/v3/mail/send".ToUri()

    ''' <summary>
    ''' Sent as a Bearer token in the Authorization header built by PostAction.
    ''' </summary>
    Public Property ApiKey As String = "[API KEY]"
    ''' <summary>
    ''' Asunto del correo
    ''' </summary>
    Public Property Subject As IExpression(Of String)

    ''' <summary>
    ''' Aquellos a los que va dirijido el correo
    ''' </summary>
    Public Property ToAddresses As IEnumerable(Of String)

    ''' <summary>
    ''' Aquellos a los que se les envía una copia del correo
    ''' </summary>
    Public Property CcAddresses As IEnumerable(Of String)

    ''' <summary>
    ''' Aquellos a los que se les envía una copia oculta
    ''' </summary>
    Public Property BccAddreses As IEnumerable(Of String)

    Public Property Content As MailContent

    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)
        Me.PostAction(engine).Execute(engine)
    End Sub

    Public Function PostAction(engine As EngineContext) As PostAction
        Dim post = New PostAction
        post.Address = Me.Address
        post.Authorization = "Bearer " & Me.ApiKey
        post.ContentType = "application/json"
        post.Data = New ExpressionDictionary
        ' Subject is evaluated against the engine when the post is built, so the value is fixed at
        ' that moment.
        post.Data.Add("subject", Me.Subject.Evaluate(engine).SydadexSerialize.ToExpression())
        Dim from = CreateMailDic(FromAddress, DisplayName)
        post.Data.Add("from", from.SydadexSerialize.ToExpression)
        If Me.Content IsNot Nothing Then
            ' SendGrid expects content as an array, so the single content dictionary is wrapped in
            ' a one-element list.
            post.Data.Add("content", ("EXPRESSION_LIST " & (New List(Of Dictionary) From {Content.ToDictionary(engine)}).SydadexSerialize).ToExpression)
        End If
        ' Each non-null recipient list becomes its own personalization entry: ToAddresses {"a"}
        ' and CcAddresses {"b"} give [{"to":[{"email":"a"}]},{"cc":[{"email":"b"}]}]. A Nothing
        ' list is skipped, but an empty list still adds an entry with an empty array.
        Dim personalizations As New List(Of Dictionary)
        Dim toDic As New Dictionary
        Dim ccDic As New Dictionary
        Dim bccDic As New Dictionary
        If ToAddresses IsNot Nothing Then
            toDic.Add("to", (From x In ToAddresses Select CreateMailDic(x)).ToList)
            personalizations.Add(toDic)
        End If
        If CcAddresses IsNot Nothing Then
            ccDic.Add("cc", (From x In CcAddresses Select CreateMailDic(x)).ToList)
            personalizations.Add(ccDic)
        End If
        If BccAddreses IsNot Nothing Then
            bccDic.Add("bcc", (From x In BccAddreses Select CreateMailDic(x)).ToList)
            personalizations.Add(bccDic)
        End If
        ' A non-zero Count converts to True; with no recipient lists at all, the personalizations
        ' key is omitted.
        If personalizations.Count Then
            post.Data.Add("personalizations", ("EXPRESSION_LIST " & personalizations.SydadexSerialize).ToExpression)
        End If
        Return post
    End Function

    ''' <summary>
    ''' Only the sender passes a name; recipient entries carry just an email key.
    ''' </summary>
    Private Function CreateMailDic(address As String, Optional name As String = Nothing) As Dictionary
        Dim tmp As New Dictionary
        tmp.Add("email", address)
        If name IsNot Nothing Then
            tmp.Add("name", name)
        End If
        Return tmp
    End Function

End Class
