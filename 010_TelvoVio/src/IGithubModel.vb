''' <summary>
''' The Long Id that GitHub models share; IGithubIssue inherits it.
''' </summary>
Public Interface IGithubModel
    Property Id As Long
End Interface
