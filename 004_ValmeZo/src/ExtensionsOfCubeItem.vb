' A cube item counts as a folder exactly when it has no expression.
Imports System.Runtime.CompilerServices
Imports Sydadex.Sql

Public Module ExtensionsOfCubeItem

    <Extension>
    Public Function IsFolder(item As ICubeItem) As Boolean
        Return item.Expression Is Nothing
    End Function

End Module
