' Stores per-request objects in HttpContext.Items keyed by their type and derives request values
' from them: parse options carrying the authenticated user's variable, the path without its
' leading slash and the root URI.
Imports ValmeZo
Imports Sydadex.Sql
Imports System.Runtime.CompilerServices
Imports Microsoft.AspNetCore.Http

Public Module ExtensionesDeHttpContext

    '''<summary>Save context item of specified type.</summary>
    <Extension()>
    Public Sub Save(Of T)(context As HttpContext, item As T)
        ' Items holds at most one object per type; saving replaces the old one, and saving Nothing
        ' just removes it.
        If context.Items.ContainsKey(GetType(T)) Then
            context.Items.Remove(GetType(T))
        End If
        If item IsNot Nothing Then
            context.Items.Add(GetType(T), item)
        End If
    End Sub

    <Extension>
    Public Function [Get](Of T)(context As HttpContext) As T
        If context.Items.ContainsKey(GetType(T)) Then
            ' Lookup uses the exact generic type, so an item saved with a derived type argument is
            ' not found through its base type.
            Return context.Items(GetType(T))
        Else
            ' A missing item gives Nothing, which is the default value when T is a value type.
            Return Nothing
        End If
    End Function

    <Extension()>
    Public Function ParseOptions(context As HttpContext) As ParseOptions

        Dim user = context.
            [Get](Of AuthenticatedUser)()

        ' Cross joins are disabled for every request built this way.
        Return New ParseOptions With {
            .Variables = {user?.UserVariable}.EmptyIfNull(),
            .AllowCrossJoins = False
        }

    End Function

    ''' <summary>
    ''' Return the path of the request without the starting slash.
    ''' </summary>
    <Extension()>
    Public Function RequestedPath(context As HttpContext) As String
        Return context.Request.Path.ToString().TrimStartingSlash()
    End Function

    <Extension()>
    Public Function RootUri(context As HttpContext) As Uri
        Return context.Request.RootUri()
    End Function

End Module
