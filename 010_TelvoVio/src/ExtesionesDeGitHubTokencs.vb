' Extension methods turn a GitHubToken into LibGit2Sharp option objects for fetch, push and pull.
' Each builder first asks Credentials for a UsernamePasswordCredentials that carries the token as
' the username with an empty password. It then installs a CredentialsProvider lambda that returns
' that same captured object whatever URL or credential type is requested. The two pull variants
' differ only in whether a clean merge is committed automatically.
Imports System.Runtime.CompilerServices
Imports LibGit2Sharp

Partial Public Module ExtesionesDeGitHubToken

    <Extension>
    Public Function Credentials(token As GitHubToken) As Credentials
        ' The Username should be any non-empty string except for in the case of Windows credential helpers where this should be your GitHub username
        Return New UsernamePasswordCredentials With {.Username = token.Token, .Password = String.Empty}
    End Function

    <Extension>
    Public Function FetchOptions(token As GitHubToken) As FetchOptions
        ' The credentials are built once here and captured by the lambda, so every authentication
        ' callback during the operation reuses the same object.
        Dim c As Credentials = token.Credentials
        Dim fo = New FetchOptions()
        fo.CredentialsProvider = Function(url As String, usernameFromUrl As String, types As SupportedCredentialTypes)
                                     Return c
                                 End Function
        Return fo
    End Function
    <Extension>
    Public Function PushOptions(token As GitHubToken) As PushOptions
        Dim po As New PushOptions

        ' Handle credentials
        Dim c As Credentials = token.Credentials
        po.CredentialsProvider = Function(url As String, usernameFromUrl As String, types As SupportedCredentialTypes)
                                     Return c
                                 End Function
        Return po
    End Function

    <Extension>
    Public Function PullOptions(token As GitHubToken) As PullOptions
        ' FetchOptions is created explicitly so its CredentialsProvider can be set below;
        ' FailOnConflict makes the merge stop at a conflict.
        Dim po As New PullOptions With {
           .FetchOptions = New FetchOptions(),
           .MergeOptions =
           New MergeOptions() With {
               .FailOnConflict = True}}
        ' Handle credentials
        Dim c As Credentials = token.Credentials
        po.FetchOptions.CredentialsProvider = Function(url As String, usernameFromUrl As String, types As SupportedCredentialTypes)
                                                  Return c
                                              End Function
        Return po
    End Function

    <Extension>
    Public Function PullOptionsWithoutCommitOnSuccess(token As GitHubToken) As PullOptions
        ' CommitOnSuccess = False leaves a successful merge uncommitted, so the caller can still
        ' change files before committing it.
        Dim po As New PullOptions With {
           .FetchOptions = New FetchOptions(),
           .MergeOptions =
           New MergeOptions() With {
               .FailOnConflict = True,
               .CommitOnSuccess = False}}
        ' Handle credentials
        Dim c As Credentials = token.Credentials
        po.FetchOptions.CredentialsProvider = Function(url As String, usernameFromUrl As String, types As SupportedCredentialTypes)
                                                  Return c
                                              End Function
        Return po
    End Function


End Module
