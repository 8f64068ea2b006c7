' Database for GitHub entities, bound to the given data source when it is constructed.
Imports Sydadex.Sql
Imports ValmeZo

Public Class GitHubDatabase
    Inherits Database

    Public Sub New(ds As IDataSource)
        Connection = ds
    End Sub

    ''' <summary>
    ''' Returns the stored repository matching owner and name, adding it if needed.
    ''' </summary>
    Function GetRepository(owner As String, name As String) As GitHubRepository
        Dim repo As New GitHubRepository(owner, name)
        Return GetOrAdd(repo)
    End Function

End Class
