' Creates a provider-specific command bound to an existing connection.
Imports System.Data.Common
Imports System.Data.Odbc
Imports System.Data.SqlClient
Module ExtensionesDeDbConnection

#Region "Public Methods"

    <Runtime.CompilerServices.Extension>
    Public Function CreateDbCommand(conn As DbConnection, sql As String) As DbCommand
        If TypeOf (conn) Is SqlConnection Then
            Return New SqlCommand(sql, DirectCast(conn, SqlConnection))
        ElseIf TypeOf conn Is OdbcConnection Then
            Return New OdbcCommand(sql, DirectCast(conn, OdbcConnection))
        Else
            ' Only SqlConnection and OdbcConnection are supported; any other connection type
            ' throws NotImplementedException.
            Throw New NotImplementedException()
        End If
    End Function


#End Region

End Module
