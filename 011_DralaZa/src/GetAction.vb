' Downloads text from a web address built from an expression and optional parameters, and stores
' it as the action's result. JSON replies can be converted to XML or to dataset XML. Invoke builds
' the address with Uri and downloads through a client from WebClient, then applies the conversion.
' It hands the result to an optional BulkDataset action and then runs an optional SQL action, in
' that order. DownloadString runs the action through the engine and returns Result.
Imports System.Net
Imports ValmeZo
Imports Sydadex.Sql

<SDL("GET")>
<Category("Web services")>
Public Class GetAction
    Inherits EngineAction(Of String)

    Public Property RequestUri As IExpression(Of String)
    Public Property Parameters As List(Of ISqlVariable)
    Public Property ServiceParameters As List(Of ISqlVariable)
    Public Property Authorization As String
    Public Property TransformJsonTo As OutputFormats = OutputFormats.None
    Public Property UserAgent As String = "Sydadex"

    <Content(GetType(BulkDatasetAction))>
    Public Property BulkDataset As BulkDatasetAction

    <Content(GetType(ExecuteSqlCodeAction))>
    Public Property ExecuteSqlCodeAction As ExecuteSqlCodeAction

    Public Function Uri(engine As EngineContext) As Uri
        If Me.RequestUri Is Nothing Then Throw New SydadexException(Language.Literals.ItIsNeededRequestUri)
        Dim url = RequestUri.Evaluate(engine).ToUri
        ' ServiceParameters take precedence, so Parameters are ignored when both are set.
        ' Otherwise Parameters are URL-encoded and appended after '?' when the address has no
        ' query, or after '&' when it already has one such as ?x=1.
        If Me.ServiceParameters IsNot Nothing Then
            Return AddServiceParameters(url, Me.ServiceParameters, engine)
        ElseIf Me.Parameters IsNot Nothing Then
            Return String.Concat(url, If(String.IsNullOrEmpty(url.Query), "?", "&"), Parameters.UrlEncoded).ToUri
        Else
            Return url
        End If
    End Function

    Public Shared Sub SetDefaultSecurityProtocol()
        ' Sets the process-wide protocol to TLS 1.2 only, which affects every later
        ' ServicePointManager-based request in the process, not just this action.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
    End Sub

    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)
        SetDefaultSecurityProtocol()
        ' Start time for the elapsed milliseconds logged after the download.
        Dim antes = Date.Now
        Dim uri = Me.Uri(engine)

        Dim bytes As Byte()
        Using client = WebClient()
            bytes = client.DownloadData(uri)
            Me.Result = bytes.GetString
        End Using

        logger.WriteLine(String.Format(Language.Literals.DownloadedParameterBytesParenthesesParameterMilliseconds, bytes.Count, CLng(Date.Now.Subtract(antes).TotalMilliseconds)))
        ' None and Json keep the reply as raw text. Any other format parses it as JSON into XML.
        ' Xml keeps that XML text, and the others infer a dataset and return the
        ' dataset's XML.
        If Me.TransformJsonTo.NotIn(New OutputFormats() {OutputFormats.None, OutputFormats.Json}) Then
            Dim doc = Me.Result.ToJson.ToXML
            If Me.TransformJsonTo = OutputFormats.Xml Then
                Me.Result = doc.ToString
            Else
                Me.Result = doc.InferDataset().GetXml()
            End If
        End If

        If Me.BulkDataset IsNot Nothing Then
            ' The downloaded or converted text is wrapped as an in-memory location, so the bulk
            ' action reads it without a file.
            Me.BulkDataset.Dataset = New MemoryLocation(Me.Result)
            Me.BulkDataset.Execute(engine)
        End If
        ' Runs after any bulk load, so the SQL code can see data just loaded.
        If Me.ExecuteSqlCodeAction IsNot Nothing Then Me.ExecuteSqlCodeAction.Execute(engine)
    End Sub

    ''' <summary>
    ''' Encoding is UTF-8 and headers are added only for non-null values; the caller owns the client
    ''' and must dispose it, as Invoke does with Using.
    ''' </summary>
    Public Function WebClient() As WebClient
        Dim r As New WebClient
        r.Encoding = Text.Encoding.UTF8
        If Me.UserAgent IsNot Nothing Then r.Headers.Add(HttpRequestHeader.UserAgent, Me.UserAgent)
        If Me.Authorization IsNot Nothing Then r.Headers.Add(HttpRequestHeader.Authorization, Me.Authorization)
        Return r
    End Function

    Public Function DownloadString(engine As EngineContext) As String
        ' Goes through the engine rather than calling Invoke directly, so Result is set by the
        ' engine's normal execution path.
        engine.Execute(Me)
        Return Me.Result
    End Function

End Class
