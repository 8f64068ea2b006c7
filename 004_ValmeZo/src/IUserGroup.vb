' Models users and groups by name; since IUserGroup is itself an IUserBase, a group's Users list
' can hold other groups as well as users.
Imports Sydadex.Sql

<SDL("User", SerializationModes.XmlOnly)>
Public Interface IUser
    Inherits IUserBase

    Property FullName As String
End Interface

Public Interface IUserBase
    Property Name As String
End Interface

<SDL("User Group")>
Public Interface IUserGroup
    Inherits IUserBase

    <Content>
    Property Users As List(Of IUserBase)
End Interface

Public Interface IUserProperties(Of T As RecentFile)
    ''' <summary>
    ''' ObsoleteName links the alternate name ArchivosRecientes to this property.
    ''' </summary>
    <ObsoleteName("ArchivosRecientes")>
    Property RecentFiles As RecentFileCollection(Of T)
End Interface
