Imports System.Net.Http
Imports System.Runtime.CompilerServices
Imports Microsoft.AspNetCore
Imports ValmeZo
Imports Sydadex.Sql

Public Module ExtensionesDeHttpRequest

    ''' <summary> Devuelve una cadena preparada para ser mostrada en el log 
    ''' con el querystring del request </summary>
    <Extension()>
    Public Function GetNormalizedQueryStringForLog(request As Http.HttpRequest) As String
        ' Yields lines like "a= 1", separated by a blank line, with values unzipped.
        Return NormalizedQueryString(request, Environment.NewLine + Environment.NewLine, "= ", True)
    End Function

    ' to create a string that forms the query portion of the url
    <Extension()>
    Private Function NormalizedQueryString(request As Http.HttpRequest, paramSeparator As String, valueSeparator As String, unzipParameters As Boolean) As String

        ' A Nothing request gives Nothing, not an empty string.
        If request Is Nothing Then Return Nothing

        Dim process As Func(Of String, String) = Function(value) value

        If unzipParameters Then
            ' descomprimimos los paràmetros
            process = Function(value) value.TryUnzip
        End If

        ' Parameters appear in the order the query collection enumerates its keys.
        Dim list = request.Query.Keys.Select(Function(key) $"{key}{valueSeparator}{process(request.Query(key))}")
        Return String.Join(paramSeparator, list)

    End Function

    ''' <summary> Devuelve la uri raíz del request 
    ''' (scheme://host:port/applicationUrl) </summary>
    <Extension> Public Function RootUri(request As Http.HttpRequest) As Uri
        Return String.Format("{0}://{1}{2}", request.Scheme, request.Host.ToUriComponent, request.PathBase.ToUriComponent).ToUri
    End Function

    ''' <summary> Devuelve el string asociado al Body </summary>
    <Extension()> Public Function ContentString(request As Http.HttpRequest) As String
        If request.Body Is Nothing Then Return Nothing
        ' Disposing the reader closes the body stream, so the body can be read only once. The call
        ' blocks until the read ends.
        Using sr As New IO.StreamReader(request.Body)
            Return sr.ReadToEndAsync.Result
        End Using
    End Function

    <Extension> Public Function JsonDeserialize(Of T)(request As Http.HttpRequest) As T
        Dim str = request.ContentString
        ' Nothing is returned only when Body is Nothing. An empty body is still passed to the
        ' deserializer.
        If str Is Nothing Then Return Nothing
        Return str.JsonDeserialize(Of T)
    End Function

    <Extension> Public Function SydadexDeserialize(Of T)(request As Http.HttpRequest) As T
        Dim str = request.ContentString
        ' Nothing is returned only when Body is Nothing. An empty body is still passed to the
        ' deserializer.
        If str Is Nothing Then Return Nothing
        Return str.SydadexDeserialize(Of T)
    End Function

End Module
