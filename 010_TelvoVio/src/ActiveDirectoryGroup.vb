' Wraps an Active Directory group or organizational unit and lists its child groups, its users,
' and the groups a named user belongs to. Child lists are read lazily from the underlying
' DirectoryEntry and kept in private fields until ForgiveGroupsAndUsers clears them. FindGroupsOf
' remembers each user's result. Inside a domain it reads the user's memberof and walks nested
' groups breadth-first through LDAP searches; otherwise it asks the local machine's account store.
Imports System.DirectoryServices
Imports System.DirectoryServices.AccountManagement
Imports System.Runtime.Serialization
Imports System.Text.RegularExpressions
Imports ValmeZo
Imports Sydadex.Sql

<SerializationPriorityAttribute(SerializationPriorities.Low)> Public Class ActiveDirectoryGroup
    Inherits ActiveDirectoryEntity
    Implements IUserGroup, IActiveDirectoryGroup

#Region "Properties"

    Public Overrides Property Name As String
        Get
            ' Reading the name attribute can throw, for example when the entry cannot be bound, so
            ' the entry's ADS path is returned instead.
            Try
                Return CType(Me.DirEntry.Properties("name").Value, String)
            Catch ex As System.Exception
                Return Path
            End Try
        End Get
        Set(value As String)
            Throw New NotImplementedException()
        End Set
    End Property
    Public ReadOnly Property Groups As IEnumerable(Of ActiveDirectoryGroup)
        Get
            If Me._Groups Is Nothing Then
                ' Only direct children whose schema class is group or organizationalUnit, compared
                ' case-insensitively, become nested entries; they are sorted by path and kept
                ' until ForgiveGroupsAndUsers.
                Me._Groups = (From de As DirectoryEntry In Me.DirEntry.Children Where de.SchemaClassName.ToLower = "group" Or de.SchemaClassName.ToLower = "organizationalunit" Order By de.Path Select New ActiveDirectoryGroup(de)).ToList
            End If
            Return Me._Groups
        End Get
    End Property
    Public ReadOnly Property GroupType As ActiveDirectoryGroupType
        Get
            Dim stype As String
            Try
                stype = Me.DirEntry.SchemaClassName.ToLower
            Catch ex As Exception
                Return ActiveDirectoryGroupType.Undefined
            End Try


            If stype.Equals("group") Then
                Return ActiveDirectoryGroupType.Group
            ElseIf stype.Equals("organizationalunit") Then

                Return ActiveDirectoryGroupType.OrganizationalUnit
            ElseIf stype.Equals("computer") Then
                Return ActiveDirectoryGroupType.Computer
            Else
                Return ActiveDirectoryGroupType.Undefined
            End If
        End Get
    End Property

    Public ReadOnly Property Users As IEnumerable(Of ActiveDirectoryUser)
        Get
            If Me._Users Is Nothing Then
                Select Case Me.GroupType

                    Case ActiveDirectoryGroupType.Group
                        ' The ADSI Members call returns native COM objects, and each is wrapped in
                        ' a DirectoryEntry so its schema class can be checked; only user objects
                        ' are kept, so nested groups and computers are dropped.
                        Me._Users = (From o In CType(Me.DirEntry.Invoke("Members"), IEnumerable) Let de = New DirectoryEntry(o) Where de.SchemaClassName.ToLower = "user" Select New ActiveDirectoryUser(de)).ToList
                    Case ActiveDirectoryGroupType.OrganizationalUnit
                        Me._Users = (From de As DirectoryEntry In Me.DirEntry.Children Where de.SchemaClassName.ToLower = "user" Select New ActiveDirectoryUser(de)).ToList
                    Case Else
                        Return {}
                End Select
            End If
            Return Me._Users
        End Get
    End Property


#End Region

#Region "ISydadexGroup implementation"

    Private Property _AllEntries As List(Of IUserBase)
    Private Property IUserGroup_Users As List(Of IUserBase) Implements IUserGroup.Users
        Get
            If Me._AllEntries Is Nothing Then
                Me._AllEntries = New List(Of IUserBase)
                ' Groups come before users in the merged list, and the list and its timestamp stay
                ' until ForgiveGroupsAndUsers.
                Me._AllEntries.AddRange(Me.Groups)
                Me._AllEntries.AddRange(Users)

                Me._LastCached = Now
            End If
            Return Me._AllEntries
        End Get
        Set(value As List(Of IUserBase))
            Throw New NotImplementedException()
        End Set
    End Property
    Public Function LastCached() As Date?
        Return Me._LastCached
    End Function

    Public Sub ForgiveGroupsAndUsers()
        Me._Groups = Nothing
        Me._Users = Nothing
        Me._AllEntries = Nothing
        Me._LastCached = Nothing

        ' The per-user membership cache is cleared too, so the next FindGroupsOf queries the
        ' directory again.
        Me.GroupsForUsers.Clear()
    End Sub


#End Region


#Region "Set group membership"
    <IgnoreDataMember> Private _Groups As List(Of ActiveDirectoryGroup)
    <IgnoreDataMember> Private _Users As List(Of ActiveDirectoryUser)
    <IgnoreDataMember> Private _LastCached As Date?
    ''' <summary>
    ''' Maps a user name to the group names already found for it; empty results are stored too, so a
    ''' lookup that found nothing is not repeated.
    ''' </summary>
    <IgnoreDataMember> Private ReadOnly GroupsForUsers As New StringDictionary(Of IEnumerable(Of String))

    ''' <summary>
    ''' Characters that appear backslash-escaped inside a distinguished name;
    ''' NormalizeActiveDirectoryName removes the backslash in front of each.
    ''' </summary>
    Public Shared ReadOnly ActiveDirectoryScapedCharacters As Char() = {",", "\", "#", "+", "<", ">", ";", """", "="}

    Public Function UserGroupsCachedCount() As Integer
        Return Me.GroupsForUsers.Count
    End Function
    Public Function FindGroupsOf(userName As String) As IEnumerable(Of String) Implements IActiveDirectoryGroup.FindGroupsOf

        If Me.GroupsForUsers.ContainsKey(userName) Then
            Return GroupsForUsers(userName)
        ElseIf ActiveDirectory.IsInActiveDirectory Then
            Dim r = Me.FindActiveDirectoryGroupsOfUser(userName)

            Me.GroupsForUsers.Add(userName, r)
            Return r
        Else
            Dim r = Me.FindLocalGroupsOf(userName)
            Me.GroupsForUsers.Add(userName, r)
            Return r
        End If


    End Function

    Private Function ActiveDirectorySearchMembers(objectCategory As String, accountName As String) As IEnumerable(Of String)
        Try
            ' The account name is escaped before it goes into the filter, so characters such as *
            ' or parentheses match literally instead of changing the query.
            Dim search = $"(&(objectCategory={objectCategory})(samAccountName={EscapeLdapFilterValue(accountName)}))"

            Using searcher As New DirectorySearcher(Me.DirEntry, search)
                ' FindOne returns Nothing when no entry matches, and the resulting exception is
                ' caught below, so an unknown account yields an empty list.
                Using found = searcher.FindOne.GetDirectoryEntry
                    Dim value = found.Properties("memberof").Value
                    ' memberof is a single string for one group and an object array for several;
                    ' when it is absent, the query over Nothing throws and the catch returns an
                    ' empty list.
                    Dim mo = If(TypeOf value Is String, New Object() {value}, CType(value, Object()))
                    Return (From g In mo Select NormalizeActiveDirectoryName(CStr(g))).ToList
                End Using
            End Using


        Catch ex As Exception
            Return {}
        End Try
    End Function

    Private Shared Function EscapeLdapFilterValue(value As String) As String
        If value Is Nothing Then Return Nothing
        ' The backslash is replaced first so the backslashes added by later replacements are not
        ' escaped again; for example, a*b becomes a\2ab.
        Return value.Replace("\", "\5c").Replace("*", "\2a").Replace("(", "\28").Replace(")", "\29").Replace(ChrW(0), "\00")
    End Function

    Public Shared Function NormalizeActiveDirectoryName(adName As String) As String
        ' Keeps the value of the leading CN component up to the first unescaped comma: CN=Sales\,
        ' EU,OU=Groups,DC=corp gives Sales\, EU, which the loop turns into Sales, EU.
        Dim g = Regex.Replace(adName, "^CN=((?:\\.|[^,\\])+).+$", "$1")

        For Each sch In ActiveDirectoryScapedCharacters
            g = g.Replace($"\{sch}", sch)
        Next
        Return g
    End Function

    Private Function FindActiveDirectoryGroupsOfUser(accountName As String) As IEnumerable(Of String)
        Dim users = ActiveDirectorySearchMembers("User", accountName)
        Return Me.FindActiveDirectoryGroupsOfGroups(users).ToList
    End Function

    Private Function FindActiveDirectoryGroupsOfGroups(groups As IEnumerable(Of String)) As IEnumerable(Of String)
        Dim GroupsToStudy As New Queue(Of String)(groups)
        Dim validGroups As New List(Of String)

        ' Breadth-first walk in which each group is searched only once; the visited list stops
        ' groups that are members of each other from looping forever.
        While GroupsToStudy.IsNotEmpty()
            Dim g = GroupsToStudy.Dequeue
            If Not validGroups.Contains(g) Then
                validGroups.Add(g)

                ' The normalized CN of each group is used as the samAccountName in the next
                ' search, and whatever that search returns is queued.
                For Each gr In Me.ActiveDirectorySearchMembers("Group", g)
                    GroupsToStudy.Enqueue(gr)
                Next
            End If
        End While

        Return validGroups
    End Function

    Private Function FindLocalGroupsOf(username As String) As IEnumerable(Of String)
        Dim result As IEnumerable(Of String) = {}
        ' The machine context reads local accounts; an unknown user leaves the result empty, and
        ' groups are reported by SAM account name.
        Using pc As New PrincipalContext(ContextType.Machine)
            Using p As UserPrincipal = UserPrincipal.FindByIdentity(pc, username)
                If p IsNot Nothing Then
                    p.GetUnderlyingObjectType()
                    result = (From up In p.GetGroups Select up.SamAccountName).ToList

                End If
            End Using
        End Using

        Return result
    End Function

#End Region


#Region "Constructor"
    Public Sub New(ByVal de As System.DirectoryServices.DirectoryEntry)
        MyBase.New(de)

        Me.GroupsForUsers = New StringDictionary(Of IEnumerable(Of String))
    End Sub
    Public Sub New(ByVal miPath As String)
        Me.New(New System.DirectoryServices.DirectoryEntry(miPath))
    End Sub

#End Region


End Class
