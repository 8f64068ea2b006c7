' Groups the server URL, connection name and data and schema addresses a caller needs, plus user,
' domain names and BellaLinMinimumSupportedVersion.
Imports Sydadex.Sql

<SDL("SERVER ENDPOINTS")>
Public Interface IServerEndpoint

    Property ServerUrl As Uri
    Property ConnectionName As String
    Property DataUrl As String
    Property DataWithoutSchematUrl As String
    Property SchemaUrl As String

    Property User As AuthenticatedUser

    Property ServerDomainName As String
    Property IisUserDomainName As String
    Property BellaLinMinimumSupportedVersion As String
End Interface
