' Turns a GitHub token into LibGit2Sharp option objects for push, fetch, clone and pull, each
' carrying the same kind of credentials handler. Pull options nest fetch options and add merge
' options, and the commit-on-success flag is the only difference between the two public pull
' variants.
Imports LibGit2Sharp
Imports LibGit2Sharp.Handlers

Public Module ExtensionesDeGitHubToken

    <System.Runtime.CompilerServices.Extension()>
    Public Function Handler(cred As GitHubToken) As CredentialsHandler
        ' A null token yields a null handler, so the option objects get no credentials provider.
        If cred Is Nothing Then Return Nothing
        ' The token goes in as the user name with an empty password, and this one credentials
        ' object is reused by every callback.
        Dim credentials As New UsernamePasswordCredentials() With {.Username = cred.Token, .Password = String.Empty}
        ' The callback ignores the URL, the user name from the URL and the allowed credential
        ' types.
        Return Function(url, usernameFromUrl, types) credentials
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function PushOptions(credentials As GitHubToken) As PushOptions
        Return New PushOptions With {
            .CredentialsProvider = credentials.Handler
        }
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function FetchOptions(credentials As GitHubToken) As FetchOptions
        Return New FetchOptions With {
            .CredentialsProvider = credentials.Handler
        }
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function CloneOptions(credentials As GitHubToken) As CloneOptions
        Return New CloneOptions With {
            .CredentialsProvider = credentials.Handler
        }
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function PullOptions(credentials As GitHubToken) As PullOptions
        Return credentials.PullOptions(True)
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function PullOptionsWithoutCommitOnSuccess(credentials As GitHubToken) As PullOptions
        Return credentials.PullOptions(False)
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Private Function PullOptions(credentials As GitHubToken, commitOnSuccess As Boolean) As PullOptions
        Return New PullOptions With {
            .FetchOptions = credentials.FetchOptions,
            .MergeOptions = New MergeOptions With {.CommitOnSuccess = commitOnSuccess}
        }
    End Function

End Module
