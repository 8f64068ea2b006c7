' Holds credentials for a network host and parses host strings, either host or host:port. Parsed
' hosts are matched against URIs by host name and port.
Imports Sydadex.Sql

<SDL("NETWORK CREDENTIALS")>
Public Class HostNetworkCredentials
    Property Host As Uri
    Property Username As String
    <SerializeEncryptedAttrribute> Property Password As String
End Class

''' <summary>
''' Objetos que representan a un host (dominio + puerto TCP) que acepta un tipo determinado de conexiones.
''' </summary>
<StringWidening>
Public Class HostString
    Public ReadOnly IsDefault As Boolean
    Public ReadOnly Host As String
    Public ReadOnly Port As Integer?

    ''' <summary>
    ''' "*", Nothing or empty makes a default entry that matches every URI; "Example.com:8080" gives
    ''' Host "example.com" and Port 8080.
    ''' </summary>
    Sub New(host As String)
        Me.IsDefault = False
        If host.IsNullOrEmpty Or host = "*" Then
            Me.IsDefault = True
            Exit Sub
        End If
        If host.Contains(":") Then
            Me.Host = host.Split(":").First.ToLower
            Me.Port = host.Split(":").Last.ToInt
        Else
            Me.Host = host.ToLower
            Me.Port = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Nothing converts to Nothing both ways; otherwise the string form is what ToString produces,
    ''' "*" for the default entry.
    ''' </summary>
    Public Overloads Shared Widening Operator CType(host As HostString) As String
        If host Is Nothing Then Return Nothing
        Return host.ToString
    End Operator

    Public Overloads Shared Widening Operator CType(txt As String) As HostString
        If txt IsNot Nothing Then Return New HostString(txt)
        Return Nothing
    End Operator

    Public Overrides Function ToString() As String

        If Me.IsDefault Then Return "*"
        If Me.Port IsNot Nothing Then Return String.Format("{0}:{1}", Host, Port)
        Return Host
    End Function

    Public Function Contains(uri As Uri) As Boolean
        Dim pt = 80
        If uri Is Nothing Then Return False
        If Me.IsDefault Then Return True
        If Me.Port IsNot Nothing Then
            pt = Me.Port
        ElseIf uri.Scheme = "https" Then
            pt = 443
        End If
        Return uri.Port = pt AndAlso uri.Host.ToLower = Me.Host
    End Function

End Class
