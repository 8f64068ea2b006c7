''' <summary>
''' An issue of a GitHub repository, with the Id of IGithubModel: its number, title, body, open and
''' locked flags, comment count and URLs, a required creation date, and nullable update and close
''' dates.
''' </summary>
Public Interface IGithubIssue
    Inherits IGithubModel
    Property Repository As GitHubRepository
    Property Number As Integer
    Property IsOpen As Boolean
    Property Title As String
    Property Body As String
    Property CreatedAt As Date
    Property UpdatedAt As Date?
    Property ClosedAt As Date?
    Property ClosedBy As String
    Property CommentsUrl As String
    Property EventsUrl As String
    Property HtmlUrl As String
    Property Locked As Boolean
    Property Url As String
    Property Comments As Integer
    Property IssueState As String
    Property TitleUrlFriendly As String
End Interface
