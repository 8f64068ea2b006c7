Imports System.Net
Imports Sydadex.Sql
Imports ValmeZo
Imports Xunit

''' <summary>
''' Tests the GET web action against a local HttpListener. One test serves a JSON body on a free
''' loopback port and checks that, with TransformJsonTo set to Dataset, DownloadString returns XML
''' that a DataSet reads back as rows. The other test checks that Uri adds the action's Parameters
''' to the query string RequestUri already has.
''' </summary>
Public Class WebActionsTests

    <Fact>
    Public Sub Get_ReadsAJsonReplyAsTheRowsOfADataset()
        ' Port 0 makes the OS pick a free loopback port. The listener is stopped at once so the
        ' HttpListener below can take that port for its prefix.
        Dim freePortListener = New Sockets.TcpListener(IPAddress.Loopback, 0)
        freePortListener.Start()
        Dim address = $"http://localhost:{CType(freePortListener.LocalEndpoint, IPEndPoint).Port}/"
        freePortListener.Stop()
        Using listener As New HttpListener
            listener.Prefixes.Add(address)
            listener.Start()
            ' GetContext blocks until the action's request arrives, so the reply is served on a
            ' pool thread. Closing the response ends the body the action reads.
            Dim reply = Threading.Tasks.Task.Run(Sub()
                                                     Dim context = listener.GetContext()
                                                     Dim json = Text.Encoding.UTF8.GetBytes("{""rows"": [{""a"": 1}, {""a"": 2}]}")
                                                     context.Response.OutputStream.Write(json, 0, json.Length)
                                                     context.Response.Close()
                                                 End Sub)
            ' RequestUri is an expression, so the address is wrapped in single quotes to make it a
            ' string literal.
            Dim action As New DralaZa.GetAction With {.RequestUri = $"'{address}data'".ToExpression(Of String), .TransformJsonTo = OutputFormats.Dataset}

            Dim result = action.DownloadString(New EngineContext)

            Dim data As New DataSet
            data.ReadXml(New IO.StringReader(result))
            ' The two objects of the JSON "rows" array come back as two rows of a table named
            ' rows.
            Assert.Equal(2, data.Tables("rows").Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Get_AddsItsParametersToTheQueryTheUriAlreadyHas()
        Dim action As New DralaZa.GetAction With {.RequestUri = "'http://localhost/data?a=1'".ToExpression(Of String),
            .Parameters = New List(Of ISqlVariable) From {New SqlVariable("b", New SqlExpression("'2'"))}}

        ' The "?a=1" of the URI plus parameter b, evaluated from the literal '2', gives
        ' "?a=1&b=2".
        Assert.Equal("?a=1&b=2", action.Uri(New EngineContext).Query)
    End Sub

End Class
