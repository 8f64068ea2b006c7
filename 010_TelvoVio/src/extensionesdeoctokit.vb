' Builds a GitHub client identified by the given product header and attaches token credentials
' only when a token object is supplied; without one, the client has no credentials.
Imports Octokit

Public Module ExtensionesDeOctokit
    <Runtime.CompilerServices.Extension>
    Public Function CreateNewClient(productHeader As ProductHeaderValue, credentials As GitHubToken) As Octokit.GitHubClient
        Dim result = New Octokit.GitHubClient(productHeader)
        If credentials IsNot Nothing Then
            result.Credentials = New Credentials(credentials.Token)
        End If
        Return result
    End Function

End Module
