' Exports a GitHub repository's issues as files under the site's issues folder, then renders that
' site into the target directory. When Database is set, the repository record comes from a
' deployed GitHubDatabase, and its changes are accepted after the export. Otherwise a bare
' GitHubRepository is built from the username and repository name.
Imports ValmeZo
Imports Sydadex.Sql

<CategoryAttribute("GitHub")>
<SDL("CREATE GITHUB ISSUES SITE")>
Public Class CreateGithubIssuesSiteAction
	Inherits EngineAction

	Public Property Token As String
	Public Property Database As IDataSource
	Public Property GithubUsername As String
	Public Property RepositoryName As String
	Public Property SiteDirectory As IO.DirectoryInfo
	Public Property TargetDirectory As IO.DirectoryInfo

	Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)


		Dim repo As GitHubRepository
		Dim repositoryDatabase As GitHubDatabase = Nothing

		If Me.Database IsNot Nothing Then
			repositoryDatabase = New GitHubDatabase(Me.Database)
			repositoryDatabase.Deploy(engine)
			repo = repositoryDatabase.GetRepository(Me.GithubUsername, Me.RepositoryName)
		Else
			repo = New GitHubRepository(Me.GithubUsername, Me.RepositoryName)
		End If

		Dim client = New GitHubClient(Me.Token)

		repo.UpdateData(client)

		Dim issuesDirectory = Me.SiteDirectory.CombineDirectory("issues")

		Dim issues = client.GetIssues(repo)

		For Each issue In issues
			repo.ExportIssueTo(issuesDirectory, issue)
		Next

		' The null-conditional call makes this run only when a database was supplied.
		repositoryDatabase?.AcceptChanges

		' The target is emptied first, so files from an earlier build do not survive into the new
		' output.
		Me.TargetDirectory.EmptyDirectory

		ExtensionesDeEngineActions.Execute(New CreateStaticWebAction With {.Site = Me.SiteDirectory, .OutputDirectory = Me.TargetDirectory}, engine)

	End Sub

End Class
