Imports System.Runtime.CompilerServices
Imports Sydadex.Sql

''' <summary>
''' Funciones para trabajar con usuarios y grupos
''' </summary>
Public Module ExtensionesDeUsuarios

    ''' <summary>
    ''' Devuelve la lista de grupos a los que pertenece el usuario 'userName'; una lista vacía si falla
    ''' </summary>
    <Extension>
    Function TryGruposDe(parentGroup As IUserGroup, userName As String) As IEnumerable(Of String)
        ' Any exception from GruposDe yields an empty list instead of propagating.
        Return [Try](Of IEnumerable(Of String))(Function() GruposDe(parentGroup, userName), New List(Of String))
    End Function

    ''' <summary>
    ''' Devuelve la lista de grupos a los que pertenece el usuario 'userName'
    ''' </summary>
    <Extension>
    Function GruposDe(parentGroup As IUserGroup, userName As String) As IEnumerable(Of String)
        ' Both checks run because Or does not short-circuit; either argument being Nothing
        ' gives an empty result.
        If parentGroup Is Nothing Or userName Is Nothing Then Return {}
        ' A group that itself carries the name returns only its own name.
        If MatchName(parentGroup, userName) Then Return {parentGroup.Name}

        Select Case True
            Case TypeOf parentGroup Is IActiveDirectoryGroup
                Dim userLogon = userName.Split("\").Last
                Dim Groups = parentGroup.Cast(Of IActiveDirectoryGroup).FindGroupsOf(userLogon)
                If Groups.Count > 0 Then
                    ' The result holds the given name, the directory groups, then this group,
                    ' without repeats; no directory groups gives an empty result.
                    Return {userName}.Concat(Groups).Concat({parentGroup.Name}).Distinct.ToList
                Else
                    Return {}
                End If
            Case Else
                Dim Groups = New List(Of String)

                For Each user In parentGroup.Users
                    Select Case True
                        ' A member that is a group is always searched recursively, never
                        ' matched by name here; its own name check returns its name.
                        Case TypeOf user Is IUserGroup
                            Groups.AddRange(
                                GruposDe(user, userName)
                            )

                        Case MatchName(user, userName)
                            Groups.Add(user.Name)
                    End Select
                Next

                ' The count is used as a Boolean, so this group is added only when some member
                ' matched.
                If Groups.Count Then Groups.Add(parentGroup.Name)
                ' The same user reached through several subgroups would otherwise repeat
                ' names.
                Return Groups.Distinct().ToList
        End Select
    End Function

    ''' <summary>
    ''' Evalua si un usuario o grupo forma parte de un grupo; teniendo en cuenta subgrupos
    ''' </summary>
    <Extension>
    Function Contains(parentGroup As IUserGroup, nombre As String) As Boolean
        ' "*" and "?" match any name.
        Select Case nombre
            Case "*", "?"
                Return True
            Case Else
                Return MatchName(parentGroup, nombre) OrElse AllUsersBase(parentGroup).Any(Function(userBase) MatchName(userBase, nombre))
        End Select
    End Function

    <Extension>
    Function MatchName(userBase As IUserBase, name As String) As Boolean
        ' Case-insensitive comparison; a Nothing name never matches.
        Return userBase.Name.ToUpperInvariant.Equals(name?.ToUpperInvariant)
    End Function

    ''' <summary>
    ''' Proporciona acceso transversal a los IUserBase de un grupo parentGroup
    ''' </summary>
    <Extension>
    Iterator Function AllUsersBase(parentGroup As IUserGroup) As IEnumerable(Of IUserBase)
        For Each userBase In parentGroup.Users
            Yield userBase
            If TypeOf userBase Is IUserGroup Then
                ' Below the first level only IUser members are yielded; deeper groups are
                ' traversed but not returned.
                For Each user In AllUsers(userBase)
                    Yield user
                Next
            End If
        Next
    End Function

    ''' <summary>
    ''' Proporciona acceso transversal a los IUser de un grupo parentGroup
    ''' </summary>
    <Extension>
    Iterator Function AllUsers(parentGroup As IUserGroup) As IEnumerable(Of IUser)
        For Each userBase In AllUsersBase(parentGroup)
            If TypeOf userBase Is IUser Then Yield userBase
        Next
    End Function

End Module
