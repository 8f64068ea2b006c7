' Persisted GitHub issue belonging to a GitHubRepository and numbered within it.
' GitHubRepository.UpdateData creates it from the repository and number, then fills every other
' property from the API. State is kept both as text in IssueState and as the IsOpen flag.
' TitleUrlFriendly is derived from the filtered Title.
Imports ValmeZo

Public Class GithubIssue
    Inherits Entity
    Implements IGithubIssue

    Property Repository As GitHubRepository Implements IGithubIssue.Repository
    Property Number As Integer Implements IGithubIssue.Number
    Property IsOpen As Boolean Implements IGithubIssue.IsOpen
    Property Title As String Implements IGithubIssue.Title
    Property Body As String Implements IGithubIssue.Body
    Property CreatedAt As Date Implements IGithubIssue.CreatedAt

    Sub New()

    End Sub

    ''' <summary>
    ''' Only the repository and number are set here; UpdateData fills the rest after GetOrAdd.
    ''' </summary>
    Sub New(repo As GitHubRepository, num As Integer)
        Number = num
        Repository = repo
    End Sub

    Property Id As Long Implements IGithubIssue.Id
    ''' <summary>
    ''' Nullable, as are ClosedAt and ClosedBy, because these come from optional API values.
    ''' </summary>
    Property UpdatedAt As Date? Implements IGithubIssue.UpdatedAt
    Property ClosedAt As Date? Implements IGithubIssue.ClosedAt
    Property ClosedBy As String Implements IGithubIssue.ClosedBy
    Property CommentsUrl As String Implements IGithubIssue.CommentsUrl
    Property EventsUrl As String Implements IGithubIssue.EventsUrl
    Property HtmlUrl As String Implements IGithubIssue.HtmlUrl
    Property Locked As Boolean Implements IGithubIssue.Locked
    Property Url As String Implements IGithubIssue.Url
    Property Comments As Integer Implements IGithubIssue.Comments
    Property IssueState As String Implements IGithubIssue.IssueState
    Property TitleUrlFriendly As String Implements IGithubIssue.TitleUrlFriendly
End Class
