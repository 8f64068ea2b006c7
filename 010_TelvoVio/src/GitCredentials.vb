''' <summary>
''' The user name and password of a git remote, kept as given (encrypted or not);
''' ExtensionesDeGitCredentials decrypts them when it builds the LibGit2Sharp options.
''' </summary>
Public Class GitCredentials
    Public Property Username As String
    Public Property Password As String
End Class
