Imports Octokit

Public Module ExtensionesDeOctokit

    <System.Runtime.CompilerServices.Extension> Function CreateNewClient(productHeader As ProductHeaderValue, credentials As GitHubToken) As GitHubClient
        Dim r As New GitHubClient(productHeader)

        ' Without a token the client is anonymous and gets GitHub's lower rate limit.
        If credentials IsNot Nothing Then
            r.Credentials = New Credentials(credentials.Token)
        End If

        Return r
    End Function

    ''' <summary> Devuelve el path del contenido añadiendo el separador 
    ''' '/' al final si el contenido es un directorio </summary>
    <Runtime.CompilerServices.Extension> Public Function UsablePath(c As RepositoryContent) As String
        ' A directory "docs" gives "docs/". File paths are unchanged.
        Return c.Path + If(c.Type = ContentType.Dir, "/", String.Empty)
    End Function

End Module
