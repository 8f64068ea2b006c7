' Creates a command of the matching provider, SqlClient or ODBC, bound to the given connection;
' any other connection type throws NotImplementedException.
Imports System.Runtime.CompilerServices
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports System.Data.Common

Public Module ExtensionesDeDbConnection

    <Extension>
    Public Function CreateDbCommand(conn As DbConnection, sql As String) As DbCommand

        If TypeOf conn Is SqlConnection Then Return New SqlCommand(sql, CType(conn, SqlConnection))
        If TypeOf conn Is OdbcConnection Then Return New OdbcCommand(sql, CType(conn, OdbcConnection))
        Throw New NotImplementedException

    End Function

End Module
