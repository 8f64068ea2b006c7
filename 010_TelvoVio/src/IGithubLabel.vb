''' <summary>
''' A repository's label: its text, color, URL and URL-friendly form.
''' </summary>
Public Interface IGithubLabel
    Property Repository As GitHubRepository
    Property Label As String
    Property Url As String
    Property Color As String
    Property LabelUrlFriendly As String
End Interface
