' Represents a user by authentication mode, name and groups, and resolves which authorization
' entry applies to that user. Every AccessTypeTo and IsAuthorized overload funnels through
' AutorizacionEfectiva. It scans the entries from last to first and returns the first one whose
' UserName matches, case-insensitively, one of the user's groups or the "*" mark. The
' parameterless constructor names the user with the anonymous mark "?".
Imports System.IO
Imports System.Runtime.CompilerServices
Imports Sydadex.Sql

<SDL("AUTHENTICATED USER")>
Public Class AuthenticatedUser
    Public Property Mode As SydadexAuthenticationMode
    Public Property Username As String
    Public Property Groups As IEnumerable(Of String)

    Public Const AuthorizationAllMark As String = "*"
    Public Const AuthorizationAnonymousMark As String = "?"

    Public Sub New()
        Me.New(SydadexAuthenticationMode.None, AuthorizationAnonymousMark, Nothing)
    End Sub

    Public Shared Function GetUserVariable(username As String) As ISqlVariable
        ' Builds an @USER SQL variable whose value is the serialized username turned into an
        ' expression.
        Return New SqlVariable("@USER", EmptyIfNull(username).SydadexSerialize.ToExpression)
    End Function
    <NoSerialize>
    Public ReadOnly Property UserVariable As ISqlVariable
        Get
            Return GetUserVariable(Username)
        End Get
    End Property

    Public Sub New(mode As SydadexAuthenticationMode, name As String, repository As IUserGroup)
        Me.Mode = mode
        Me.Username = name
        Me.Groups = repository.TryGruposDe(name)
    End Sub

    Public Function AutorizacionEfectiva(file As FileSystemInfo) As IAuthorization
        Return AutorizacionEfectiva(file.TryAuthorizations)
    End Function

    Public Function AutorizacionEfectiva(location As ILocation) As IAuthorization
        Dim auths = location.TryAuthorizations
        Return AutorizacionEfectiva(auths)
    End Function

    Public Function AutorizacionEfectiva(auths As IEnumerable(Of IAuthorization)) As IAuthorization
        Dim grupos As IEnumerable(Of String) = Me.Groups
        ' A user with no groups matches entries for the anonymous mark or for their own name.
        If grupos.Count = 0 Then
            grupos = {
            AuthorizationAnonymousMark,
            Me.Username}
        End If
        ' Appending "*" lets entries meant for everyone match any user. ToList fixes the list
        ' before the nested loop runs.
        grupos = grupos.Concat({AuthorizationAllMark}).ToList
        ' Reversing the list lets later entries override earlier ones. For example, with
        ' [{"*",Read},{"admins",Write}], a member of "admins" gets the Write entry.
        For Each A In auths.EmptyIfNull.Reverse
            For Each group In grupos.SkipNulls
                If group.ToUpperInvariant = A.UserName.ToUpperInvariant Then Return A
            Next
        Next
        Return Nothing
    End Function

    Public Function IsAuthorized(businessItem As ICommonBusinessItem) As Boolean
        Dim auth As IAuthorization = AutorizacionEfectiva(businessItem.Authorizations.EmptyIfNull)
        ' For business items, no matching entry means access is allowed. The location and file
        ' overloads turn no match into NoAccess instead.
        If auth Is Nothing Then Return True
        Return auth.Access = AccessType.Read Or auth.Access = AccessType.Write
    End Function

    Public Function IsAuthorized(fi As FileSystemInfo, Optional accesRequired As AccessType = AccessType.Read) As Boolean
        Dim authfile = AccessTypeTo(fi)
        If accesRequired = authfile Then Return True
        ' Write access satisfies a Read requirement, but Read never satisfies Write.
        If accesRequired = AccessType.Read And authfile = AccessType.Write Then Return True
        Return False
    End Function

    Public Function IsAuthorized(location As ILocation, Optional accesRequired As AccessType = AccessType.Read) As Boolean
        Dim authfile = AccessTypeTo(location)
        If accesRequired = authfile Then Return True
        If accesRequired = AccessType.Read And authfile = AccessType.Write Then Return True
        Return False
    End Function

    Public Function AccessTypeTo(fi As FileSystemInfo) As AccessType
        Dim authFile As IAuthorization = AutorizacionEfectiva(fi)
        If authFile Is Nothing Then Return AccessType.NoAccess
        Return authFile.Access
    End Function

    Public Function AccessTypeTo(location As ILocation) As AccessType
        Dim authFile As IAuthorization = AutorizacionEfectiva(location)
        If authFile Is Nothing Then Return AccessType.NoAccess
        Return authFile.Access
    End Function

    Public Function HasReadWriteAccessTo(location As ILocation) As Boolean
        Return AccessTypeTo(location) = AccessType.Write
    End Function

    Public Function HasReadAccessTo(location As ILocation) As Boolean
        Return AccessTypeTo(location).IsIn(AccessType.Read, AccessType.Write)
    End Function

End Class
