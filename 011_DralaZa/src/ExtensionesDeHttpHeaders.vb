' Reads and writes selected HTTP headers on an IHeaderDictionary: User-Agent as text, Location as
' a Uri, and an X-SydadexWebException marker header whose presence flags a response. Setters skip
' Nothing values, and getters return Nothing when the header is absent.
Imports Microsoft.AspNetCore.Http
Imports Microsoft.Extensions.Primitives
Imports System.Runtime.CompilerServices
Imports ValmeZo
Imports Sydadex.Sql

Public Module ExtensionesDeHttpHeaders

    Const LocationHeader = "Location"
    Const UserAgentHeader = "User-Agent"
    ''' <summary>
    ''' Return a User Agent from headers
    ''' </summary>
    <Extension()>
    Public Function UserAgent(headers As IHeaderDictionary) As String

        If headers.ContainsKey(UserAgentHeader) Then

            ' Several values for the header are joined into one comma-separated string by
            ' StringValues.ToString.
            Return headers.Item(UserAgentHeader).ToString()

        Else

            Return Nothing

        End If

    End Function

    ''' <summary>
    ''' Set User Agent to headers
    ''' </summary>
    <Extension()>
    Public Sub SetUserAgent(headers As IHeaderDictionary, userAgent As String)

        If userAgent IsNot Nothing Then
            ' Add throws if the header is already present, so this only suits a header that has
            ' not been set yet.
            headers.Add(UserAgentHeader, New StringValues(userAgent))
        End If

    End Sub

    <Extension()>
    Public Function Location(headers As IHeaderDictionary) As Uri

        If headers.ContainsKey(LocationHeader) Then

            Return headers.Item(LocationHeader).ToString().ToUri()

        Else

            Return Nothing

        End If

    End Function

    <Extension()>
    Public Function IsSydadexWebException(headers As IHeaderDictionary) As Boolean

        ' Pairs with SetSydadexWebException, which writes the header with its own name as the
        ' value.
        Return headers.Contains("X-SydadexWebException")

    End Function

    <Extension()>
    Public Sub SetSydadexWebException(headers As IHeaderDictionary)

        headers.Add("X-SydadexWebException", New StringValues("X-SydadexWebException"))

    End Sub

    <Extension()>
    Public Sub SetLocation(headers As IHeaderDictionary, location As Uri)
        If location IsNot Nothing Then
            ' As in SetUserAgent, a Location header that is already present makes Add throw.
            headers.Add(LocationHeader, New StringValues(location.ToString()))
        End If
    End Sub

End Module
