Imports System.Runtime.CompilerServices
Imports Sydadex.Sql

Public Module ExtensionesDeVariables

    <Extension()> Function ParamKey(param As ISqlVariable) As String
        ' Removes every leading "@", so "@@id" becomes "id".
        Return param.Name.TrimStart("@"c)
    End Function

    ''' <summary>
    ''' Recorre los elementos <paramref name="principales"/> y, a continuación <paramref name="secundarias"/>.
    ''' Devuelve sólo los elementos cuya llave - <see cref="Replacement.Key"/> - no se repite.
    ''' </summary>
    <Extension()> Iterator Function Combine(principales As IEnumerable(Of Replacement), secundarias As IEnumerable(Of Replacement)) As IEnumerable(Of Replacement)
        ' The first occurrence of a key wins, so principales override secundarias; Nothing
        ' lists and Nothing items are skipped.
        Dim keys As New StringList
        For Each rre In {principales, secundarias}
            If rre IsNot Nothing Then
                For Each r In rre.SkipNulls()
                    If Not keys.Contains(r.Key) Then
                        keys.Add(r.Key)
                        Yield r
                    End If
                Next
            End If
        Next
    End Function

End Module
