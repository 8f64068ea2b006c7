Imports System.Net.Http
Imports System.Runtime.CompilerServices
Imports ValmeZo
Imports Sydadex.Sql

Public Module ExtensionesDeHttpContent

#Region "Content"

    <Extension()> Public Function ReadContent(content As HttpContent) As String
        Return content.ReadAsStringAsync.Result
    End Function

    ''' <summary>
    ''' Returns Nothing when the response has no Content-Type header.
    ''' </summary>
    <Extension()> Public Function ContentType(content As HttpContent) As String
        Return content.Headers.ContentType?.ToString
    End Function

    <Extension()> Public Function ContentMimeType(response As HttpResponseMessage) As MimeType
        Return response.Content.ContentMimeType
    End Function

    ''' <summary>
    ''' Parameters are dropped before matching: "text/html; charset=utf-8" is compared as
    ''' "text/html". A missing header or an unknown type falls back to MimeType.unknown.
    ''' </summary>
    <Extension()> Public Function ContentMimeType(content As HttpContent) As MimeType
        Dim cts = content.ContentType?.Split(";").First
        Return (From mime As MimeType In GetType(MimeType).GetEnumerationValues Where mime.DescriptionAttribute = cts).FirstOrDefault.IfIsNull(MimeType.unknown)
    End Function

#End Region

End Module
