Imports System.Net.Http
Imports Microsoft.AspNetCore
Imports ValmeZo
Imports ValmeZo.Language
Imports Sydadex.Sql

Public Module ExtensionesDeUri

    <System.Runtime.CompilerServices.Extension> Public Function DownloadJson(uri As Uri, Optional msTimeout As Integer = 0) As Newtonsoft.Json.Linq.JToken
        Return uri.DownloadStringAnonymously(msTimeout).ToJson
    End Function

    ''' <summary> Devuelve un datatable con los datos obtenidos a partir de los datos json de la url indicada </summary>
    <System.Runtime.CompilerServices.Extension> Public Function DownloadTableFromJson(uri As Uri, tableName As String, Optional msTimeout As Integer = 0) As DataTable

        ' The JSON must infer exactly one table. Nested objects or arrays usually infer extra
        ' tables, and an empty array infers none; either case throws.
        Dim ds = uri.DownloadJson(msTimeout).ToXML.inferDataSet

        If ds.Tables.Count = 1 Then
            Dim dt = ds.Tables(0)
            dt.TableName = tableName
            Return dt
        Else
            Throw New NotExpectedException(Literals.TheJsonDoesNotContainsASingleTable)
        End If

    End Function

    <System.Runtime.CompilerServices.Extension> Public Function TryDownloadTableFromJson(uri As Uri, tableName As String, msTimeout As Integer) As DataTable
        ' Nothing is the fallback value given to Try.
        Return [Try](Function() uri.DownloadTableFromJson(tableName, msTimeout), Nothing)
    End Function

    ''' <summary> Devuelve el RegionEndpoint a partir del host del uri </summary>
    <System.Runtime.CompilerServices.Extension> Public Function AmazonRegionEndpoint(uri As Uri) As Amazon.RegionEndpoint
        ' Takes the third label from the end of the host. sqs.eu-west-1.amazonaws.com gives
        ' "eu-west-1". Fewer than three labels throws, and an unknown region gives Nothing.
        Return uri.Host.Split(".").Reverse.ElementAt(2).ToRegionEndpoint()
    End Function

    ''' <summary> Devuelve el HttpContext para el uri facilitado </summary>
    <System.Runtime.CompilerServices.Extension> Public Function ToHttpContext(uri As Uri, agent As String, method As HttpMethod) As Http.HttpContext

        Dim context As New Http.DefaultHttpContext
        Dim request = context.Request

        request.Headers.SetUserAgent(agent)
        ' The protocol is fixed, whatever the uri.
        request.Protocol = "HTTP/2.0"
        request.Method = method.ToString

        ' A relative uri sets only Path. Host and Scheme stay empty.
        If uri.IsAbsoluteUri Then
            request.Host = New Http.HostString(uri.HostAndPort)
            request.Scheme = uri.Scheme
            request.Path = uri.AbsolutePath

            If Not uri.Query.IsNull Then
                ' Uri.Query keeps its leading '?', which QueryString requires.
                request.QueryString = New Http.QueryString(uri.Query)
            End If

        Else
            request.Path = uri.ToString
        End If

        Return context

    End Function

    ''' <summary> Obtiene el response correspondiente a la petición de la url asignada al endpoint </summary>
    <System.Runtime.CompilerServices.Extension> Function GetResponse(uri As Uri, endpoint As HttpResponseMessageDelegate) As HttpResponseMessage
        ' A GET with no user agent. The endpoint is invoked in process, with no network call.
        Dim context = uri.ToHttpContext(Nothing, HttpMethod.Get)
        context.Save(New AuthenticatedUser)
        Return endpoint(context)
    End Function

    ''' <summary>
    ''' The address with the service parameters, each evaluated in the engine, added to its query.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension> Function AddServiceParameters(uri As Uri, parameters As IEnumerable(Of ISqlVariable), engine As EngineContext) As Uri
        Dim query = parameters.Select(Function(p) p.EvaluateAssignment(engine, Nothing)).UrlEncoded
        Return New Uri(uri.ToString & If(uri.Query.Length = 0, "?", "&") & query)
    End Function

End Module
