' Defines entity models for issues and labels of a GitHub repository, plus a link entity that
' pairs one issue with one label, so an issue can carry several labels and a label can mark
' several issues. Each model mirrors its interface property by property and holds plain data with
' no behavior of its own.
Imports Octokit
Public Class GithubIssue
    Inherits Common.Entity
    Implements IGithubIssue
    Public Property Repository As GitHubRepository Implements IGithubIssue.Repository
    Public Property Number As Integer Implements IGithubIssue.Number
    Public Property IsOpen As Boolean Implements IGithubIssue.IsOpen
    Public Property Title As String Implements IGithubIssue.Title
    Public Property Body As String Implements IGithubIssue.Body
    Public Property CreatedAt As Date Implements IGithubIssue.CreatedAt
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Only the repository and issue number are set here, and title, state, dates and the other
    ''' fields keep their defaults until filled in.
    ''' </summary>
    Public Sub New(Repo As GitHubRepository, ByVal num As Integer)
        Number = num
        Repository = Repo
    End Sub

    ''' <summary>
    ''' Kept apart from Number, and the constructor sets only Number.
    ''' </summary>
    Public Property Id As Long Implements IGithubModel.Id

    ''' <summary>
    ''' UpdatedAt and ClosedAt are nullable while CreatedAt is not, so an issue lacking these dates
    ''' can leave them as Nothing.
    ''' </summary>
    Public Property UpdatedAt As Date? Implements IGithubIssue.UpdatedAt
    Public Property ClosedAt As DateTime? Implements IGithubIssue.ClosedAt
    Public Property ClosedBy As String Implements IGithubIssue.ClosedBy
    Public Property CommentsUrl As String Implements IGithubIssue.CommentsUrl
    Public Property EventsUrl As String Implements IGithubIssue.EventsUrl
    Public Property HtmlUrl As String Implements IGithubIssue.HtmlUrl
    Public Property Locked As Boolean Implements IGithubIssue.Locked
    Public Property Url As String Implements IGithubIssue.Url
    Public Property Comments As Integer Implements IGithubIssue.Comments
    Public Property IssueState As String Implements IGithubIssue.IssueState
    Public Property TitleUrlFriendly As String Implements IGithubIssue.TitleUrlFriendly
End Class
''' <summary>
''' Each instance pairs one issue with one label and holds nothing else.
''' </summary>
Public Class GithubIssueLabel
    Inherits Common.Entity
    Implements IGithubIssueLabel
    Public Property Issue As GithubIssue Implements IGithubIssueLabel.Issue
    Public Property Label As GithubLabel Implements IGithubIssueLabel.Label
End Class
Public Class GithubLabel
    Inherits Common.Entity
    Implements IGithubLabel
    Public Property Repository As GitHubRepository Implements IGithubLabel.Repository
    Public Property Label As String Implements IGithubLabel.Label
    Public Property Url As String Implements IGithubLabel.Url
    Public Property Color As String Implements IGithubLabel.Color
    Public Property LabelUrlFriendly As String Implements IGithubLabel.LabelUrlFriendly
    Public Sub New()

    End Sub
    Public Sub New(Repo As GitHubRepository, ByVal name As String)
        Label = name
        Repository = Repo
    End Sub
End Class
