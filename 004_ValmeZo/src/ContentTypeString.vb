Imports System.Net.Http.Headers
Imports Sydadex.Sql

Public Class ContentTypeString
    Private _ContentType As String

    Public Sub New(ByVal contentType As String)
        Me._ContentType = contentType
    End Sub

    ReadOnly Property ContentMimeType As MimeType
        Get
            Dim currentMainType = MainType
            ' Each MimeType member's DescriptionAttribute is compared with MainType and the first
            ' match is returned, else MimeType.unknown. For example, "text/html; charset=utf-8" is
            ' looked up as "text/html".
            Return GetType(MimeType).GetEnumerationValues.Select(Function(mime) CType(mime, MimeType)).Where(Function(mime) mime.DescriptionAttribute = currentMainType).FirstOrDefault.IfIsNull(MimeType.unknown)
        End Get
    End Property

    ReadOnly Property MainType As String
        Get
            ' The text before the first semicolon, untrimmed; a value without a semicolon is
            ' returned whole, and a null content type gives Nothing.
            Return Me._ContentType?.Split(";").First
        End Get
    End Property

    ReadOnly Property CharSet As String
        Get
            ' With a null content type the null-conditional yields Nothing, which If treats as
            ' False.
            If Me._ContentType?.Contains(";") Then
                'text/html; charset=utf-8
                Dim charSetPart = Me._ContentType.Split(";").Last.Trim
                If charSetPart.StartsWith("charset=") Then
                    Return charSetPart.Split("=").Last
                End If
            End If
            Return Nothing
        End Get
    End Property

    ReadOnly Property [MediaType] As MediaTypeHeaderValue
        Get
            If Me.MainType Is Nothing Then
                Return Nothing
            End If
            ' A main type that isn't a well-formed media type makes the constructor throw.
            Return New System.Net.Http.Headers.MediaTypeHeaderValue(Me.MainType) With {.CharSet = Me.CharSet}
        End Get
    End Property

    Public Shared Function [GetMediaType](ByVal contentType As String) As MediaTypeHeaderValue
        Return New ContentTypeString(contentType).MediaType
    End Function

End Class
