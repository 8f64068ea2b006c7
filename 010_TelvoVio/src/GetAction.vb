' Implements engine actions that exchange data over HTTP, plus one that groups other actions into
' a job. GetAction builds a request URI from an expression and optional parameters, downloads the
' body with a UTF-8 WebClient, and can convert a JSON reply to XML or to an inferred dataset's
' XML. The resulting text then goes to an optional bulk dataset load and an optional SQL code
' action. PostAction follows the same pattern but uploads form fields or JSON built from evaluated
' expressions. JobAction logs its configured actions and runs its sub-actions, running a log mail
' action on failure. OpenGetResultAction writes a GetAction's content to a temporary text file and
' starts it.
Imports System.Net
Imports ValmeZo
Imports Sydadex.Sql
Imports System.Xml.Linq
Imports Newtonsoft.Json.Linq
Imports System.Text
Imports DCSoft.RTF

<SDL("GET")>
<Category("Web services")>
Public Class GetAction
    Inherits EngineAction(Of String)

    Public Property RequestUri As IExpression(Of String)

    Public Property Parameters As List(Of ISqlVariable)

    Public Property ServiceParameters As List(Of ISqlVariable)

    Public Property Authorization As String

    ''' <summary>
    ''' Assigning Nothing to an enum property gives its zero value. Invoke treats that value and
    ''' Json alike as "keep the response text unchanged".
    ''' </summary>
    Public Property TransformJsonTo As OutputFormats = Nothing
    Public Property UserAgent As String = "Sydadex"

    <Sql.Content(GetType(BulkDatasetAction))>
    Public Overloads Property BulkDataset As BulkDatasetAction

    <Sql.Content(GetType(ExecuteSqlCodeAction))>
    Public Overloads Property ExecuteSqlCodeAction As ExecuteSqlCodeAction

    Public Overloads Function Uri(engine As EngineContext) As Uri
        If RequestUri Is Nothing Then Throw New SydadexException(Common.Language.Literals.ItIsNeededRequestUri)
        Dim request = RequestUri.Evaluate(engine).ToUri
        Dim pvUri As Uri
        If ServiceParameters IsNot Nothing Then
            pvUri = request.AddServiceParameters(ServiceParameters, engine)
        ElseIf Parameters IsNot Nothing Then
            pvUri = $"{request}{If(String.IsNullOrEmpty(request.Query), "?", "&")}{Parameters.UrlEncoded}".ToUri
        Else
            pvUri = request
        End If
        Return pvUri
    End Function

    ''' <summary>
    ''' Sets the process-wide protocol to TLS 1.2. The setting applies to every later connection in
    ''' the process, not just this action's, and both GET and POST call it before each request.
    ''' </summary>
    Public Shared Sub SetDefaultSecurityProtocol()
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
    End Sub

    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)
        SetDefaultSecurityProtocol()
        ' The elapsed time covers URI evaluation and the download, and is logged in whole
        ' milliseconds next to the byte count.
        Dim t0 = DateTime.Now
        Dim data As Byte()
        Dim uri = Me.Uri(engine)
        Using client = WebClient()
            ' The whole body is held in memory. A failed request throws here, so logging,
            ' transformation and the follow-up actions are all skipped.
            data = client.DownloadData(uri)
            Result = data.GetString
        End Using
        logger.WriteLine(String.Format(Language.Literals.DownloadedParameterBytesParenthesesParameterMilliseconds, data.Count, CLng(DateTime.Now.Subtract(t0).TotalMilliseconds)))
        ' Conversion runs only for formats other than the zero value and Json. XML output is the
        ' converted document's text; any other format infers a dataset from that XML and returns
        ' the dataset's XML.
        If TransformJsonTo.NotIn(Nothing, OutputFormats.Json) Then
            Dim xml = Result.ToJson.ToXML
            If TransformJsonTo = OutputFormats.XML Then
                Result = xml.ToString
            Else
                Result = xml.InferDataset.GetXml()
            End If
        End If

        ' The bulk load reads the final Result, after any transformation, through an in-memory
        ' location rather than a file.
        If BulkDataset IsNot Nothing Then
            BulkDataset.Dataset = New MemoryLocation(Result)
            BulkDataset.Execute(engine)
        End If
        ' The SQL code action runs after the bulk load and receives no direct reference to Result.
        If ExecuteSqlCodeAction IsNot Nothing Then
            ExecuteSqlCodeAction.Execute(engine)
        End If
    End Sub

    ''' <summary>
    ''' Each call returns a new client that the caller must dispose, as Invoke does with Using. A
    ''' header is added only when its property is not Nothing, so setting UserAgent to Nothing sends
    ''' no user agent.
    ''' </summary>
    Public Function WebClient() As WebClient
        Dim pvWebClient = New WebClient
        pvWebClient.Encoding = Encoding.UTF8
        If UserAgent IsNot Nothing Then pvWebClient.Headers.Add(HttpRequestHeader.UserAgent, UserAgent)
        If Authorization IsNot Nothing Then pvWebClient.Headers.Add(HttpRequestHeader.Authorization, Authorization)
        Return pvWebClient
    End Function

    ''' <summary>
    ''' Runs this action through the engine rather than calling Invoke directly, then returns
    ''' whatever Invoke left in Result.
    ''' </summary>
    Function DownloadString(engine As EngineContext) As String
        engine.Execute(Me)
        Return Me.Result
    End Function
End Class

<SDL("JOB")>
<Category("Ejecución")>
Public Class JobAction
    Inherits EngineAction
    Implements IBackableAction

    Public Property BackupEnabled As Boolean = True Implements IBackableAction.BackupEnabled
    Property Name As String = "JobName"
    Property LogContent As MailContent

    Public Property SendLogTo As List(Of String)
    Public Property OnFailureSendLogTo As List(Of String)

    <Content>
    Public Overloads Property Actions As IEnumerable(Of EngineAction)

    Public Property MailToAddreses As IEnumerable(Of String)

    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)
        logger.WriteLine("Job name: " & Me.Name, MessageStyleEnum.Justice)
        logger.WriteLine("Actions: ", MessageStyleEnum.Justice)
        ' Every configured action is listed first, including null entries, which log as blank
        ' indentation.
        For Each pvAction In Actions.EmptyIfNull
            logger.WriteLine("  " & pvAction?.ToString, MessageStyleEnum.Justice)
        Next
        If Actions.EmptyIfNull.Count = 0 Then
            logger.WriteLine("  " & Language.Literals.ThisJobHasNoActionDefined, MessageStyleEnum.Justice)
        ElseIf Actions.ContainsNull Then
            Throw New SydadexException(Language.Literals.UnknownActionExists)
        End If
        logger.WriteLine(String.Empty)

        Try
            SubActions.EmptyIfNull.Execute(engine)
        Catch ex As Exception
            ' On failure, the log mail is sent only when OnFailureSendLogTo is set. The bare Throw
            ' then rethrows the original exception with its stack intact.
            If Me.OnFailureSendLogTo IsNot Nothing Then Execute(New SendLogMailAction(Me), engine)
            Throw
        End Try
    End Sub

    Public Overrides Function ToString() As String
        If Name IsNot Nothing Then Return Name
        Return MyBase.ToString
    End Function

    ''' <summary>
    ''' Yields the configured actions in order, then appends one SendLogMailAction when SendLogTo
    ''' has at least one entry.
    ''' </summary>
    Protected Overrides Iterator Function CreateActions() As IEnumerable(Of EngineAction)
        For Each jobAction In Actions.EmptyIfNull
            Yield jobAction
        Next
        If SendLogTo.EmptyIfNull.Count > 0 Then Yield New SendLogMailAction(Me)
    End Function

End Class

Public Class OpenGetResultAction
    Inherits EngineAction
    Private ReadOnly Action As GetAction
    Friend TempFile As IO.FileInfo

    Sub New(getAction As GetAction)
        Me.Action = getAction
    End Sub

    ''' <summary>
    ''' The content is written to a new temporary .txt file, which is then started.
    ''' </summary>
    Protected Overrides Sub Invoke(jobEngine As EngineContext, logger As SydadexLogger)
        Dim content = Action.Get(jobEngine)
        Dim file = TempDirectory.GetTempFile(FileExtensions.txt)
        file.WriteText(content)
        file.Start
    End Sub
End Class

<SDL("POST")>
<Category("Web services")>
Public Class PostAction
    Inherits EngineAction(Of String)
    Public Property Address As Uri
    Public Property Data As ExpressionDictionary
    Public Property Authorization As String
    Public Property UserAgent As String = "Sydadex"
    Public Property ContentType As String = "application/x-www-form-urlencoded"
    Public Property TransformJsonTo As OutputFormats = Nothing

    <Sql.Content(GetType(BulkDatasetAction))>
    Public Overloads Property BulkDataset As BulkDatasetAction

    <Sql.Content(GetType(ExecuteSqlCodeAction))>
    Public Overloads Property ExecuteSqlCodeAction As ExecuteSqlCodeAction


    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)
        GetAction.SetDefaultSecurityProtocol()
        Using client = Me.WebClient
            Result = client.Upload(Address, Content(engine))
        End Using
        ' When converting, the raw reply is logged before transformation, and the final Result is
        ' logged again afterwards.
        If TransformJsonTo.NotIn(Nothing, OutputFormats.Json) Then
            logger.WriteLine(Result)
            Dim xml = Result.ToJson.ToXML
            If TransformJsonTo = OutputFormats.XML Then
                Result = xml.ToString
            Else
                Result = xml.InferDataset.GetXml()
            End If
        End If

        logger.WriteLine(Result)
        If BulkDataset IsNot Nothing Then Throw New NotImplementedException(Common.Language.Literals.MissingMemoryLocationQuestion)
        If ExecuteSqlCodeAction IsNot Nothing Then ExecuteSqlCodeAction.Execute(engine)
    End Sub

    ''' <summary>
    ''' Same header rules as the GET client, plus a Content-Type header that Content also uses to
    ''' choose the body shape.
    ''' </summary>
    Function WebClient() As WebClient
        Dim pvWebClient = New WebClient
        pvWebClient.Encoding = Encoding.UTF8
        If UserAgent IsNot Nothing Then pvWebClient.Headers.Add(HttpRequestHeader.UserAgent, UserAgent)
        If Authorization IsNot Nothing Then pvWebClient.Headers.Add(HttpRequestHeader.Authorization, Authorization)
        If ContentType IsNot Nothing Then pvWebClient.Headers.Add(HttpRequestHeader.ContentType, ContentType)
        Return pvWebClient
    End Function

    ''' <summary>
    ''' The comparison with "application/json" is exact, so any other spelling or an added charset
    ''' falls back to form fields. In that case, each expression is evaluated and converted with
    ''' CStr, and the collection keys are the dictionary keys.
    ''' </summary>
    Function Content(engine As EngineContext) As Object
        If ContentType = "application/json" Then
            Return Data.ToJson(engine)
        Else
            Dim nvc = New Specialized.NameValueCollection
            For Each pvVariable In Data.Keys
                Dim value = Data(pvVariable).Evaluate(engine)
                nvc.Add(pvVariable, CStr(value))
            Next
            Return nvc
        End If
    End Function
End Class
