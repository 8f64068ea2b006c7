''' <summary>
''' Links one GithubIssue to one GithubLabel per instance.
''' </summary>
Public Interface IGithubIssueLabel
    Property Issue As GithubIssue
    Property Label As GithubLabel
End Interface
