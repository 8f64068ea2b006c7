' Operating system queries: MIME type by extension, system names, framework version, compatibility
' and the system user repository. IActiveDirectoryGroup lists the group names a user belongs to.
Imports Sydadex.Sql
Imports Sydadex.Sql.SDL


Public Interface IOperatingSystem
    Function GetMimeType(extension As String) As String
    ReadOnly Property FullName() As String
    ReadOnly Property NetFrameworkVersion() As String
    ReadOnly Property IsCompatible() As Boolean
    ReadOnly Property SystemInfo() As String
    ReadOnly Property SystemUserRepository As IUserGroup
End Interface

Public Interface IActiveDirectoryGroup
    Function FindGroupsOf(userName As String) As IEnumerable(Of String)
End Interface
