' Extension methods on Query that build a request URL from the data source's server. Each fills
' the server's URL template with the Zip result of the query's SydadexSqlSinGuids, and returns
' Nothing when GetSydadexServer yields no server.
Imports System.Runtime.CompilerServices
Imports Sydadex.Sql

Public Module ExtensionesDeQuery

    <Extension>
    Function QueryToSydadexServerSchemaUri(c As Query, ds As IDataSource) As String

        Dim dts As SydadexServer = ds.GetSydadexServer
        If dts IsNot Nothing Then
            Dim cronocom = c.SydadexSqlSinGuids
            Return String.Format(dts.SchemaUrl, cronocom.Zip)
        Else
            ' Callers must check for Nothing; a missing server raises no exception here.
            Return Nothing
        End If

    End Function

    <Extension>
    Function QueryToSydadexServerUri(c As Query, ds As IDataSource) As String

        Dim dts As SydadexServer = ds.GetSydadexServer
        If dts IsNot Nothing Then
            Dim cronocom = c.SydadexSqlSinGuids
            Return String.Format(dts.DataUrl, cronocom.Zip)
        Else
            Return Nothing
        End If

    End Function

End Module
