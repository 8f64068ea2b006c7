' Synchronous wrapper over Octokit's GitHubClient. Every call blocks on the Task with .Result, so
' failures surface as an AggregateException. It identifies itself with the product header
' "Sydadex", which the GitHub API requires as a user agent. The token and username/password
' constructors both chain into the Credentials constructor, and the parameterless one makes
' unauthenticated calls.
Imports Octokit

Public Class GitHubClient

    Private ReadOnly Client As Octokit.GitHubClient

    Sub New()
        Client = New Octokit.GitHubClient(New ProductHeaderValue("Sydadex"))
    End Sub

    Sub New(credentials As Credentials)
        Client = New Octokit.GitHubClient(New ProductHeaderValue("Sydadex"))
        Client.Credentials = credentials
    End Sub

    Sub New(token As String)
        MyClass.New(New Credentials(token))
    End Sub

    Sub New(username As String, password As String)
        MyClass.New(New Credentials(username, password))
    End Sub

    Function GetUser(username As String) As User
        ' .Result blocks the calling thread until the request finishes.
        Return Client.User.Get(username).Result
    End Function

    Function GetRepositoy(repo As IGithubRepositoryId) As Repository
        Return Client.Repository.Get(repo.Owner, repo.RepositoryName).Result
    End Function

    Function GetLabels(repo As IGithubRepositoryId) As IReadOnlyList(Of Label)
        Return Client.Issue.Labels.GetAllForRepository(repo.Owner, repo.RepositoryName).Result
    End Function

    Function GetIssues(repo As IGithubRepositoryId) As IReadOnlyList(Of Issue)
        ' The State filter is set to All so that closed issues are returned together with open
        ' ones.
        Dim req = New RepositoryIssueRequest() With {.State = ItemStateFilter.All}
        Return Client.Issue.GetAllForRepository(repo.Owner, repo.RepositoryName, req).Result
    End Function
End Class
