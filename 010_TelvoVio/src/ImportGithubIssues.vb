' Both actions get a repository object, refresh it with a token-based client, and then act on it.
' The object comes from a deployed database when Database is set, otherwise it is held in memory.
' The import action then loads labels; the site action exports each issue into the site's issues
' folder and rebuilds a static site from it. Database changes are accepted only after the fetching
' succeeds, and only when a database was used.
Imports System.IO
Imports ValmeZo
Imports Sydadex.Sql
Imports Octokit

<SDL("IMPORT GITHUB ISSUES")>
<Category("GitHub")>
Public Class ImportGithubIssues

    Inherits EngineAction

    Public Property Token As String

    Public Property Database As IDataSource

    Public Property GithubUsername As String

    Public Property RepositoryName As String

    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)

        Dim githubDatabase As GitHubDatabase = Nothing

        Dim Repositorio As GitHubRepository

        ' Deploy runs before GetRepository, so the database structure is in place before the
        ' repository is read.
        If Me.Database IsNot Nothing Then

            githubDatabase = New GitHubDatabase(Me.Database)
            githubDatabase.Deploy(engine)
            Repositorio = githubDatabase.GetRepository(GithubUsername, RepositoryName)

        Else

            Repositorio = New GitHubRepository(GithubUsername, RepositoryName)

        End If

        Dim client = New GitHubClient(Token)

        Repositorio.UpdateData(client)

        client.GetLabels(Repositorio)

        ' The null-conditional call skips acceptance when no database was given.
        githubDatabase?.AcceptChanges()

    End Sub

End Class

<SDL("CREATE GITHUB ISSUES SITE")>
<Category("GitHub")>
Public Class CreateGithubIssuesSiteAction

    Inherits EngineAction

    Public Property Token As String

    Public Property Database As IDataSource

    Public Property GithubUsername As String

    Public Property RepositoryName As String

    Public Property SiteDirectory As DirectoryInfo

    Public Property TargetDirectory As DirectoryInfo

    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)

        Dim githubDatabase As GitHubDatabase = Nothing

        Dim Repositorio As GitHubRepository

        If Me.Database IsNot Nothing Then

            githubDatabase = New GitHubDatabase(Me.Database)
            githubDatabase.Deploy(engine)
            Repositorio = githubDatabase.GetRepository(GithubUsername, RepositoryName)

        Else

            Repositorio = New GitHubRepository(GithubUsername, RepositoryName)

        End If

        Dim client = New GitHubClient(Token)

        Repositorio.UpdateData(client)

        ' Issues are exported into SiteDirectory, which the static build below reads, so the
        ' export must finish first.
        Dim siteEntries As DirectoryInfo = SiteDirectory.CombineDirectory("issues")

        Dim issues = client.GetIssues(Repositorio)

        For Each u In issues
            Repositorio.ExportIssueTo(siteEntries, u)
        Next

        githubDatabase?.AcceptChanges()

        ' Reset
        TargetDirectory.EmptyDirectory()


        ' TargetDirectory was emptied just before, so the output holds only pages from this run.
        Call New CreateStaticWebAction With {
            .Site = SiteDirectory,
            .OutputDirectory = TargetDirectory
        }.Execute(engine)

    End Sub

End Class
