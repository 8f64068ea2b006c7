Imports Sydadex.Sql
Imports ValmeZo
Imports System.Collections.Concurrent

Public Class DataAcessUtilities
    Implements IDataAccessUtilities

    ''' <summary>
    ''' Traduce, y desencripta los datos, en una cadena de conexión, que pueden estar encriptados.
    ''' </summary>
    ''' <param name="connectionString"></param>
    ''' <returns></returns>
    Public Function DecryptConnectionString(connectionString As String) As String Implements IDataAccessUtilities.DecryptConnectionString
        ' No hay nada que traducir, se retorna vacío.
        If connectionString Is Nothing Then Return String.Empty

        Dim codificado = connectionString
        ' Como puede ser costoso (alrededor de un milisegundo, según el microprocesador), se cachea el resultado, para las posteriores llamadas.
        Return Dic.GetOrAdd(codificado, AddressOf Traducir)
    End Function

    Private Dic As New ConcurrentDictionary(Of String, String)

    Private Function Traducir(ByVal codificado As String) As String
        Try
            Dim builder = New Data.SqlClient.SqlConnectionStringBuilder(codificado)
            ' With integrated security there is no user or password to decrypt. Only the password
            ' is trimmed.
            If Not builder.IntegratedSecurity Then
                builder.Password = Encryption.Decrypt(builder.Password).Trim
                builder.UserID = Encryption.Decrypt(builder.UserID)
            End If
            Return builder.ConnectionString
        Catch ex As Exception
            ex.ExcepcionSilenciosa
            Return codificado
        End Try
    End Function

    Public Function GetSchemaRow(column As DataColumn) As DataRow Implements IDataAccessUtilities.GetSchemaRow
        Dim dt = CreateTableBuilder.GetSchemaDataTableOf(column.Table)
        If dt IsNot Nothing Then
            ' First row whose ColumnName matches, or Nothing.
            Return dt.Select(String.Format("ColumnName={0}", column.ColumnName.SydadexSerialize)).FirstOrDefault
        End If
        Return Nothing
    End Function

End Class
