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

    ''' <summary>
    ''' The information that the Sydadex server at this address gives of itself. With tryOnly, a
    ''' server that does not answer gives Nothing instead of an exception.
    ''' </summary>
    <Extension>
    Public Function SydadexServerDeUri(uri As Uri, Optional tryOnly As Boolean = False) As SydadexServerAnalysisInfo
        If Not tryOnly Then Return uri.SydadexDeserialize(Of SydadexServerAnalysisInfo)
        Try
            Return uri.SydadexDeserialize(Of SydadexServerAnalysisInfo)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The Sydadex server a data source reads through, as the server describes itself at its
    ''' address; Nothing for a data source of any other kind.
    ''' </summary>
    <Extension>
    Public Function GetSydadexServer(ds As IDataSource) As SydadexServer
        Dim server = TryCast(ds, DatasourceSydadexServer)
        If server?.Address Is Nothing Then Return Nothing
        Return server.Address.SydadexDeserialize(Of SydadexServer)
    End Function
End Module
