' Persisted GitHub repository entity that refreshes itself from the API. UpdateData first copies
' the repository metadata. It then stores every label, and then every issue together with its
' issue-label links. All of these are fetched through the shared GitHubClient. They are stored
' through Database.GetOrAdd, so existing rows are reused rather than duplicated. ExportIssueTo
' writes one issue as a Markdown file with header properties.
Imports ValmeZo
Imports Sydadex.Sql
Imports Octokit

Public Class GitHubRepository
    Inherits Entity
    Implements IGithubRepositoryId
    Implements IGithubRepository

    Property Owner As String Implements IGithubRepositoryId.Owner, IGithubRepository.Owner
    Property RepositoryName As String Implements IGithubRepositoryId.RepositoryName, IGithubRepository.RepositoryName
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

    Sub New()
    End Sub

    ''' <summary>
    ''' Owner and name are the only fields set here; the rest stay empty until UpdateData runs.
    ''' </summary>
    Sub New(owner As String, name As String)
        Me.Owner = owner
        Me.RepositoryName = name
    End Sub

    Sub UpdateData(client As GitHubClient)
        Dim repo = client.GetRepositoy(Me)
        Id = repo.Id
        ' DateTimeOffset.DateTime keeps the clock time and drops the offset.
        CreatedAt = repo.CreatedAt.DateTime
        PushedAt = repo.PushedAt.NullableDateTime
        UpdatedAt = repo.UpdatedAt.DateTime
        Url = repo.Url
        SubscribersCount = repo.SubscribersCount
        StargazersCount = repo.StargazersCount
        Size = repo.Size
        [Private] = repo.Private
        HasDownloads = repo.HasDownloads
        HasIssues = repo.HasIssues
        HasPages = repo.HasPages
        HasWiki = repo.HasWiki
        Homepage = repo.Homepage
        HtmlUrl = repo.HtmlUrl
        GitUrl = repo.GitUrl
        FullName = repo.FullName
        Description = repo.Description
        DefaultBranch = repo.DefaultBranch

        'labels
        Dim labels As New List(Of GithubLabel)
        For Each lbl In client.GetLabels(Me)
            Dim dblabel = New GithubLabel(Me, lbl.Name)
            ' GetOrAdd returns the stored label if one already exists, and its fields are then
            ' overwritten with the fresh values.
            dblabel = Database.GetOrAdd(dblabel)
            dblabel.Url = lbl.Url
            dblabel.Color = lbl.Color
            dblabel.LabelUrlFriendly = lbl.Name.NiceUrlName()
            labels.Add(dblabel)
        Next

        'issues
        For Each issue In client.GetIssues(Me)
            Dim dbissue = New GithubIssue(Me, issue.Number)
            dbissue = Database.GetOrAdd(dbissue)
            ' Body and Title are filtered through RemoveNotNormalChars, and the URL-friendly title
            ' is built from the filtered title rather than the raw one.
            dbissue.Body = issue.Body.RemoveNotNormalChars()
            dbissue.Title = issue.Title.RemoveNotNormalChars
            dbissue.TitleUrlFriendly = dbissue.Title.NiceUrlName()
            dbissue.CreatedAt = issue.CreatedAt.DateTime
            dbissue.ClosedAt = issue.ClosedAt.NullableDateTime
            dbissue.UpdatedAt = issue.UpdatedAt.NullableDateTime
            ' ClosedBy stays Nothing when the issue has no closer.
            dbissue.ClosedBy = issue.ClosedBy?.Name
            dbissue.CommentsUrl = issue.CommentsUrl
            dbissue.Comments = issue.Comments
            dbissue.EventsUrl = issue.EventsUrl
            dbissue.HtmlUrl = issue.HtmlUrl
            dbissue.Id = issue.Id
            dbissue.Locked = issue.Locked
            dbissue.IssueState = issue.State.ToString()
            ' IssueState keeps the text form of the state, and IsOpen is True only for
            ' ItemState.Open.
            dbissue.IsOpen = issue.State = ItemState.Open
            dbissue.Url = issue.Url

            For Each lab In issue.Labels
                ' Single throws unless exactly one repository label has this name, for example
                ' when GitHub returns a label that GetLabels did not list.
                Dim repolabel = labels.Where(Function(l) l.Label = lab.Name).Single
                Dim issuelabel As New GithubIssueLabel With {.Issue = dbissue, .Label = repolabel}
                issuelabel = Database.GetOrAdd(issuelabel)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Writes the issue to "{Owner}-{RepositoryName}-{Number}.md"; for owner "a", repository "b"
    ''' and issue 7 this is "a-b-7.md". The body is written first, followed by the Route, Title,
    ''' Date and Status header properties.
    ''' </summary>
    Sub ExportIssueTo(dir As IO.DirectoryInfo, issue As Issue)
        Dim file = dir.Combine($"{Owner}-{RepositoryName}-{issue.Number}.md")
        ' The route comes from the raw title, whereas UpdateData builds TitleUrlFriendly from the
        ' filtered title, so the two can differ.
        Dim route = $"{issue.Title.NiceUrlName()}.html"
        file.WriteText(issue.Body.RemoveNotNormalChars)
        file.WriteHeaderProperty("Route", route)
        file.WriteHeaderProperty("Title", issue.Title)
        file.WriteHeaderProperty("Date", issue.CreatedAt.Date)
        file.WriteHeaderProperty("Status", issue.State.ToString)
    End Sub

End Class
