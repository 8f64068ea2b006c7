' Extension methods that turn stored GitCredentials into LibGit2Sharp option objects for push,
' fetch, clone and pull. Each call builds a credentials handler that decrypts the stored user name
' and password and returns that same pair for every request.
Imports System.Runtime.CompilerServices
Imports LibGit2Sharp
Imports LibGit2Sharp.Handlers
Imports ValmeZo

Public Module ExtensionesDeGitCredentials

#Region "Preferences"

    <Extension()> Public Function Handler(cred As GitCredentials) As CredentialsHandler
        If cred Is Nothing Then Return Nothing
        ' Decryption happens once, when the handler is built, not per request; a null
        ' GitCredentials gives no handler, so the option objects below carry no credentials
        ' provider.
        Dim credentials = New UsernamePasswordCredentials() With {.Username = cred.Username.TryDecrypt, .Password = cred.Password.TryDecrypt}
        Return Function(url, usernameFromUrl, types) credentials
    End Function

    <Extension()> Public Function PushOptions(credentials As GitCredentials) As PushOptions
        Return New PushOptions With {.CredentialsProvider = credentials.Handler}
    End Function

    <Extension()> Public Function FetchOptions(credentials As GitCredentials) As FetchOptions
        Return New FetchOptions() With {.CredentialsProvider = credentials.Handler}
    End Function

    <Extension()> Public Function CloneOptions(credentials As GitCredentials) As CloneOptions
        Return New CloneOptions(New FetchOptions() With {.CredentialsProvider = credentials.Handler})
    End Function

    <Extension()> Public Function PullOptions(credentials As GitCredentials) As PullOptions
        ' The two public pull variants differ only in whether a successful merge is committed.
        Return credentials.PullOptions(True)
    End Function
    <Extension()> Public Function PullOptionsWithoutCommitOnSuccess(credentials As GitCredentials) As PullOptions
        Return credentials.PullOptions(False)
    End Function

    <Extension()> Private Function PullOptions(credentials As GitCredentials, commitOnSuccess As Boolean) As PullOptions
        Dim merge_options = New MergeOptions With {.CommitOnSuccess = commitOnSuccess}
        Return New PullOptions() With {.FetchOptions = credentials.FetchOptions, .MergeOptions = merge_options}
    End Function

#End Region

End Module
