' Keeps a local, database-backed copy of a GitHub repository's metadata, labels and issues, and
' exports single issues to Markdown files. GitHubDatabase.GetRepository hands out a
' GitHubRepository for an owner and name. UpdateData then fetches the repository, its labels and
' its issues through the GitHubClient and copies the values onto objects obtained through the
' entity's Database. Labels are synced before issues because each issue's labels are matched by
' name against the label list built earlier in the same call.
Imports System.IO
Imports ValmeZo
Imports Sydadex.Sql
Imports Octokit
Imports Squirrel
Imports LibGit2Sharp

''' <summary>
''' Contract for the repository fields kept locally; Owner and RepositoryName identify the
''' repository, and the implementing class fills the rest from GitHub in UpdateData.
''' </summary>
Public Interface IGithubRepository
    Property Owner As String
    Property RepositoryName As String
    Property Id As Long
    Property GitUrl As String
    Property FullName As String
    Property Description As String
    Property DefaultBranch As String
    Property CreatedAt As Date?
    Property PushedAt As Date?
    Property UpdatedAt As Date
    Property Url As String
    Property SubscribersCount As Integer
    Property StargazersCount As Integer
    Property Size As Long
    Property [Private] As Boolean
    Property HasDownloads As Boolean
    Property HasIssues As Boolean
    Property HasPages As Boolean
    Property HasWiki As Boolean
    Property Homepage As String
    Property HtmlUrl As String
End Interface

Public Class GitHubRepository
    Inherits Entity
    Implements IGithubRepository

    Property Owner As String Implements IGithubRepository.Owner
    Property RepositoryName As String Implements IGithubRepository.RepositoryName
    Property Id As Long Implements IGithubRepository.Id
    Property GitUrl As String Implements IGithubRepository.GitUrl
    Property FullName As String Implements IGithubRepository.FullName
    Property Description As String Implements IGithubRepository.Description
    Property DefaultBranch As String Implements IGithubRepository.DefaultBranch

    Property CreatedAt As Date? Implements IGithubRepository.CreatedAt
    Property PushedAt As Date? Implements IGithubRepository.PushedAt
    Property UpdatedAt As Date Implements IGithubRepository.UpdatedAt

    Property Url As String Implements IGithubRepository.Url
    Property SubscribersCount As Integer Implements IGithubRepository.SubscribersCount
    Property StargazersCount As Integer Implements IGithubRepository.StargazersCount

    Property Size As Long Implements IGithubRepository.Size
    Property [Private] As Boolean Implements IGithubRepository.Private
    Property HasDownloads As Boolean Implements IGithubRepository.HasDownloads

    Property HasIssues As Boolean Implements IGithubRepository.HasIssues
    Property HasPages As Boolean Implements IGithubRepository.HasPages
    Property HasWiki As Boolean Implements IGithubRepository.HasWiki
    Property Homepage As String Implements IGithubRepository.Homepage
    Property HtmlUrl As String Implements IGithubRepository.HtmlUrl

    ''' <summary>
    ''' The parameterless constructor leaves every property at its default; the two-argument form
    ''' sets only the identifying owner and name.
    ''' </summary>
    Sub New()
    End Sub

    Sub New(owner As String, name As String)
        Me.Owner = owner
        Me.RepositoryName = name
    End Sub

    ''' <summary>
    ''' Copies metadata from the repository that client.GetRepositoy returns for this owner and
    ''' name, then syncs labels and issues; every label, issue and issue-label link is routed
    ''' through Me.Database.GetOrAdd.
    ''' </summary>
    Sub UpdateData(client As GitHubClient)
        Dim octokitRepo = client.GetRepositoy(Me)

        Id = octokitRepo.Id
        ' DateTimeOffset.DateTime keeps the clock time and drops the offset.
        CreatedAt = octokitRepo.CreatedAt.DateTime
        PushedAt = octokitRepo.PushedAt.NullableDateTime
        UpdatedAt = octokitRepo.UpdatedAt.DateTime

        Url = octokitRepo.Url
        SubscribersCount = octokitRepo.SubscribersCount
        StargazersCount = octokitRepo.StargazersCount

        Size = octokitRepo.Size
        [Private] = octokitRepo.Private
        HasDownloads = octokitRepo.HasDownloads

        HasIssues = octokitRepo.HasIssues
        HasPages = octokitRepo.HasPages
        HasWiki = octokitRepo.HasWiki
        Homepage = octokitRepo.Homepage
        HtmlUrl = octokitRepo.HtmlUrl
        GitUrl = octokitRepo.GitUrl
        FullName = octokitRepo.FullName
        Description = octokitRepo.Description
        DefaultBranch = octokitRepo.DefaultBranch

        ' Collected so that issue labels further down resolve to these same instances instead of
        ' to new ones.
        Dim labelModels As New List(Of GithubLabel)
        For Each octokitLabel In client.GetLabels(Me)
            Dim localLabel As New GithubLabel(Me, octokitLabel.Name)
            ' The instance returned by GetOrAdd replaces the new one, so the assignments below
            ' update that returned label.
            localLabel = Me.Database.GetOrAdd(localLabel)
            localLabel.Url = octokitLabel.Url
            localLabel.Color = octokitLabel.Color
            localLabel.LabelUrlFriendly = octokitLabel.Name.NiceUrlName
            labelModels.Add(localLabel)
        Next

        For Each octokitIssue In client.GetIssues(Me)

            Dim localIssue = New GithubIssue(Me, octokitIssue.Number)
            ' Issues are identified by repository and issue number; the fields below are written
            ' onto the instance GetOrAdd returns.
            localIssue = Me.Database.GetOrAdd(localIssue)

            localIssue.Body = octokitIssue.Body.RemoveNotNormalChars
            localIssue.Title = octokitIssue.Title.RemoveNotNormalChars
            localIssue.TitleUrlFriendly = localIssue.Title.NiceUrlName
            localIssue.CreatedAt = octokitIssue.CreatedAt.DateTime
            localIssue.ClosedAt = octokitIssue.ClosedAt.NullableDateTime
            localIssue.UpdatedAt = octokitIssue.UpdatedAt.NullableDateTime
            ' ClosedBy is null for issues that nobody closed, so the null-conditional leaves the
            ' local ClosedBy as Nothing.
            localIssue.ClosedBy = octokitIssue.ClosedBy?.Name
            localIssue.CommentsUrl = octokitIssue.CommentsUrl
            localIssue.Comments = octokitIssue.Comments
            localIssue.EventsUrl = octokitIssue.EventsUrl
            localIssue.HtmlUrl = octokitIssue.HtmlUrl
            localIssue.Id = octokitIssue.Id
            localIssue.Locked = octokitIssue.Locked
            localIssue.IssueState = octokitIssue.State.ToString
            ' IsOpen is true only for ItemState.Open, while IssueState keeps the enum name as
            ' text.
            localIssue.IsOpen = octokitIssue.State = ItemState.Open
            localIssue.Url = octokitIssue.Url

            For Each octokitLabel In octokitIssue.Labels
                ' Single needs exactly one label with this name in the list built above and throws
                ' otherwise, for example for a label that GetLabels did not return.
                Dim labelModel = labelModels.Where(Function(l) l.Label = octokitLabel.Name).Single
                Dim rel As New GithubIssueLabel With {.Issue = localIssue, .Label = labelModel}
                rel = Me.Database.GetOrAdd(rel)
            Next

        Next

    End Sub

    ''' <summary>
    ''' Writes the issue body to a Markdown file and then adds Route, Title, Date and Status header
    ''' properties; for owner x, repository y and issue 7 the file is x-y-7.md inside dir.
    ''' </summary>
    Sub ExportIssueTo(dir As DirectoryInfo, issue As Issue)
        Dim filename = $"{Me.Owner}-{Me.RepositoryName}-{issue.Number}.md"
        Dim file As FileInfo = dir.Combine(filename)
        Dim route As String = issue.Title.NiceUrlName & ".html"
        file.WriteText(issue.Body.RemoveNotNormalChars)
        file.WriteHeaderProperty("Route", route)
        file.WriteHeaderProperty("Title", issue.Title)
        ' Only the date part of CreatedAt is written, with the time at midnight.
        file.WriteHeaderProperty("Date", issue.CreatedAt.Date)
        file.WriteHeaderProperty("Status", issue.State.ToString)
    End Sub

End Class


''' <summary>
''' A Database bound to the given data source. GetRepository passes a new GitHubRepository for the
''' owner and name to GetOrAdd and returns its result, which callers use in place of the new object.
''' </summary>
Public Class GitHubDatabase
    Inherits Database

    Public Sub New(ds As Sql.IDataSource)
        Me.Connection = ds
    End Sub

    Public Function GetRepository(owner As String, name As String)
        Dim repo As New GitHubRepository(owner, name)
        Return Me.GetOrAdd(repo)
    End Function

End Class
