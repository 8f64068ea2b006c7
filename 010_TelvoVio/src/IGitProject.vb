Imports System.IO

''' <summary>
''' A project folder: its name, path, git credentials, whether it is a repository, and calls to
''' create one.
''' </summary>
Public Interface IGitProject
    Property Directory As DirectoryInfo
    ReadOnly Property Name As String
    ReadOnly Property FullPath As String
    ReadOnly Property IsGitRepository As Boolean
    Property GitCredentials As GitCredentials
    Sub CreateRepository()
    Function GitDirectory() As GitDirectory
End Interface
