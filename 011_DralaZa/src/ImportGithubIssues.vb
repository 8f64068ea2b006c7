' Imports a GitHub repository's data and labels using a token, and can store them in a database.
' With Database set, the schema is deployed and the repository is loaded from it before the
' update, and changes are accepted afterwards. Without it, the data stays in an in-memory
' repository object.
Imports Sydadex.Sql
Imports ValmeZo

<SDL("IMPORT GITHUB ISSUES")>
<Category("GitHub")>
Public Class ImportGithubIssues
    Inherits EngineAction

    Public Property Token As String
    Public Property Database As IDataSource
    Public Property GithubUsername As String
    Public Property RepositoryName As String

    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)
        Dim db As GitHubDatabase = Nothing
        Dim repo As GitHubRepository
        If Me.Database IsNot Nothing Then
            db = New GitHubDatabase(Me.Database)
            db.Deploy(engine)
            repo = db.GetRepository(Me.GithubUsername, Me.RepositoryName)
        Else
            repo = New GitHubRepository(Me.GithubUsername, Me.RepositoryName)
        End If
        Dim client As New GitHubClient(Token)
        repo.UpdateData(client)
        client.GetLabels(repo)
        ' Reached only after both the repository update and the label fetch return without error.
        If db IsNot Nothing Then db.AcceptChanges()
    End Sub

End Class
