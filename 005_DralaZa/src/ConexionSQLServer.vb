Option Explicit On
Option Strict On 

Imports System.Data.Common
Imports System.Data.SqlClient


''' <summary>
''' Creates SQL Server connections, commands, data adapters and parameters for the Conexion base,
''' building each connection from ConInfo's connection string.
''' </summary>
Friend Class ConexionSQLServer
    Inherits Conexion

    Public Sub New(ByVal ci As ConexionInfo)
        MyBase.New(ci)
    End Sub

    Public Overrides Function NewConnection() As DbConnection
        Return New SqlConnection(ConInfo.ConnectionString)
    End Function

    Public Overrides Function NewCommand(ByVal commandText As String, ByVal Conn As DbConnection) As DbCommand
        ' Conn must already be a SqlConnection, such as one returned by NewConnection, because
        ' DirectCast throws InvalidCastException for any other DbConnection.
        Return New SqlCommand(commandText, DirectCast(Conn, SqlConnection))
    End Function


    Public Overrides Function NewDataAdapter() As DbDataAdapter
        Return New SqlDataAdapter 
    End Function

    Public Overrides Function NewDbParameter() As DbParameter
        Return New SqlParameter()
    End Function

    
End Class
