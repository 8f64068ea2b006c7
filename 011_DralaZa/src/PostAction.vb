' Sends form or JSON data to a fixed address and keeps the reply text as the result. It offers the
' same optional JSON conversion and follow-up SQL action as GetAction. Invoke sets the protocol
' through GetAction and posts the body from Content through a client from WebClient. It then
' converts and logs the reply and runs the SQL action.
Imports System.Net
Imports ValmeZo
Imports Sydadex.Sql

<SDL("POST")>
<Category("Web services")>
Public Class PostAction
    Inherits EngineAction(Of String)

    Public Property Address As Uri
    Public Property Data As ExpressionDictionary
    Public Property Authorization As String
    Public Property UserAgent As String = "Sydadex"
    Public Property ContentType As String = "application/x-www-form-urlencoded"
    Public Property TransformJsonTo As OutputFormats = OutputFormats.None

    <Content(GetType(BulkDatasetAction))>
    Public Property BulkDataset As BulkDatasetAction

    <Content(GetType(ExecuteSqlCodeAction))>
    Public Property ExecuteSqlCodeAction As ExecuteSqlCodeAction

    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)
        GetAction.SetDefaultSecurityProtocol()
        Using client As WebClient = Me.WebClient
            Me.Result = client.Upload(Me.Address, Me.Content(engine))
        End Using
        If Me.TransformJsonTo.NotIn(New OutputFormats() {OutputFormats.None, OutputFormats.Json}) Then
            ' When a conversion applies, the raw reply is logged before conversion, and the final
            ' result is logged again after.
            logger.WriteLine(Me.Result)
            Dim doc = Me.Result.ToJson.ToXML
            If Me.TransformJsonTo = OutputFormats.Xml Then
                Me.Result = doc.ToString
            Else
                Me.Result = doc.InferDataset().GetXml()
            End If
        End If
        logger.WriteLine(Me.Result)

        If Me.BulkDataset IsNot Nothing Then Throw New NotImplementedException(Language.Literals.MissingMemoryLocationQuestion)
        If Me.ExecuteSqlCodeAction IsNot Nothing Then Me.ExecuteSqlCodeAction.Execute(engine)
    End Sub

    Public Function WebClient() As WebClient
        Dim r As New WebClient
        r.Encoding = Text.Encoding.UTF8
        If Me.UserAgent IsNot Nothing Then r.Headers.Add(HttpRequestHeader.UserAgent, Me.UserAgent)
        If Me.Authorization IsNot Nothing Then r.Headers.Add(HttpRequestHeader.Authorization, Me.Authorization)
        ' Unlike GetAction, a content type header is sent, and Content picks the body format from
        ' the same property.
        If Me.ContentType IsNot Nothing Then r.Headers.Add(HttpRequestHeader.ContentType, Me.ContentType)
        Return r
    End Function

    Public Function Content(engine As EngineContext) As Object
        ' Only the exact, case-sensitive string application/json selects a JSON body; any other
        ' value, including one with a charset suffix, sends the Data entries as form fields.
        If ContentType = "application/json" Then
            Return Data.ToJson(engine)
        Else
            Dim r As New Specialized.NameValueCollection
            For Each key In Me.Data.Keys
                ' Each value expression is evaluated against the engine at send time, so the
                ' fields reflect the engine's current state.
                Dim value = Data(key).Evaluate(engine)
                r.Add(key, value)
            Next
            Return r
        End If
    End Function

End Class
