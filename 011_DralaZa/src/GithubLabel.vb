''' <summary>
''' Persisted repository label keyed by repository and name. GitHubRepository.UpdateData fills in
''' the URL, the colour and LabelUrlFriendly, which is derived from the name.
''' </summary>
Public Class GithubLabel
    Inherits Common.Entity
    Implements IGithubLabel

    Property Repository As GitHubRepository Implements IGithubLabel.Repository
    Property Label As String Implements IGithubLabel.Label
    Property Url As String Implements IGithubLabel.Url
    Property Color As String Implements IGithubLabel.Color
    Property LabelUrlFriendly As String Implements IGithubLabel.LabelUrlFriendly

    Sub New()

    End Sub

    Sub New(repo As GitHubRepository, name As String)
        Label = name
        Repository = repo
    End Sub
End Class
