' Wraps an Octokit client, identified by a fixed product header, and offers blocking lookups of a
' user, a repository, a repository's labels and its issues. Every constructor runs through the
' parameterless one, so credentials (a token or a user and password pair) are attached after the
' client exists. Each call waits on its Octokit task through Result, so failures arrive wrapped in
' an AggregateException.
Imports ValmeZo
Imports Octokit

Public Class GitHubClient
    Private ReadOnly Client As Octokit.GitHubClient

    Public Sub New()
        Me.Client = New Octokit.GitHubClient(New ProductHeaderValue("Sydadex"))
    End Sub

    Public Sub New(credentials As Credentials)
        Me.New()
        Me.Client.Credentials = credentials
    End Sub
    Public Sub New(token As String)
        Me.New(New Octokit.Credentials(token))
    End Sub

    Public Sub New(username As String, password As String)
        Me.New(New Octokit.Credentials(username, password))
    End Sub

    Public Function GetUser(username As String) As Octokit.User
        Return Client.User.Get(username).Result
    End Function

    Public Function GetRepositoy(repo As GitHubRepository) As Repository

        Return Client.Repository.Get(repo.Owner, repo.RepositoryName).Result
    End Function

    Public Function GetLabels(repo As GitHubRepository) As IReadOnlyList(Of Label)
        Return Client.Issue.Labels.GetAllForRepository(repo.Owner, repo.RepositoryName).Result
    End Function

    Public Function GetIssues(repo As GitHubRepository) As IReadOnlyList(Of Issue)
        ' Filtering on ItemStateFilter.All returns closed issues as well as open ones.
        Dim args As New RepositoryIssueRequest With {.State = ItemStateFilter.All}
        Return Client.Issue.GetAllForRepository(repo.Owner, repo.RepositoryName, args).Result
    End Function

End Class
