' Decrypts the credentials inside SQL Server connection strings and caches each result by its
' input string, and finds the schema row that describes a table column. DecryptConnectionString
' parses the string, decrypts the user ID and password unless integrated security is on, and
' returns the rebuilt string.
Imports System.Collections.Concurrent
Imports System.Data.SqlClient
Imports ValmeZo
Imports Sydadex.Sql

Public Class DataAcessUtilities
    Implements IDataAccessUtilities

    Private Dic As New ConcurrentDictionary(Of String, String)

    Public Function DecryptConnectionString(connectionString As String) As String Implements IDataAccessUtilities.DecryptConnectionString
        If connectionString IsNot Nothing Then
            ' Under concurrent calls GetOrAdd may run the factory more than once for the same key,
            ' but only one result is stored and returned.
            Return Dic.GetOrAdd(connectionString,
                           Function()
                               Try
                                   Dim b As New SqlConnectionStringBuilder(connectionString)
                                   If Not b.IntegratedSecurity Then
                                       ' Only the password is trimmed after decryption; the user
                                       ' ID is kept as decrypted.
                                       b.Password = Sydadex.Sql.Encryption.Decrypt(b.Password).Trim()
                                       b.UserID = Sydadex.Sql.Encryption.Decrypt(b.UserID)
                                   End If
                                   Return b.ConnectionString
                               Catch ex As Exception
                                   ' On any parse or decrypt failure the original string is
                                   ' returned, and that value is cached too, so later calls with
                                   ' the same input do not retry.
                                   ex.ExcepcionSilenciosa()
                                   Return connectionString
                               End Try
                           End Function)

        End If
        Return String.Empty
    End Function

    Public Function GetSchemaRow(column As DataColumn) As DataRow Implements IDataAccessUtilities.GetSchemaRow
        Dim dt = CreateTableBuilder.GetSchemaDataTableOf(column.Table)
        If dt IsNot Nothing Then
            ' Returns Nothing both when no schema table exists and when no row matches the column
            ' name.
            Return dt.Select($"ColumnName={column.ColumnName.SydadexSerialize}").FirstOrDefault()
        End If
        Return Nothing
    End Function

End Class
