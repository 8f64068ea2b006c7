Imports Sydadex.Sql
Imports System.Runtime.CompilerServices

<Extension>
Public Module ExtensionesDeSydadexServer
    <Extension>
    Public Function AccessibleFolders(server As IServerAnalysisInfo) As IEnumerable(Of AccessiblePath)
        ' Returns an empty sequence, never Nothing, when the server is missing or has no
        ' accessible tree URL.
        If server IsNot Nothing AndAlso Not server.AccessibleTreeUrl.IsNullOrEmpty() Then
            Return server.AccessibleTreeUrl.ToUri.SydadexDeserialize(Of IEnumerable(Of AccessiblePath))
        Else
            Return {}
        End If
    End Function
End Module
