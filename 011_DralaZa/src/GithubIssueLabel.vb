''' <summary>
''' Persisted link between one GithubIssue and one GithubLabel of the same repository.
''' </summary>
Public Class GithubIssueLabel
    Inherits Common.Entity
    Implements IGithubIssueLabel

    Sub New()
    End Sub

    Property Issue As GithubIssue Implements IGithubIssueLabel.Issue
    Property Label As GithubLabel Implements IGithubIssueLabel.Label
End Class
