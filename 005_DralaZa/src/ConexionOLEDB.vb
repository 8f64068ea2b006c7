Option Explicit On
Option Strict On 

Imports System.Data.Common
Imports System.Data.OleDb

''' <summary>
''' Creates OLE DB connections, commands, data adapters and parameters for the shared Conexion base,
''' building each new connection from ConInfo's connection string.
''' </summary>
Friend Class ConexionOLEDB
    Inherits Conexion

    Public Sub New(ByVal ci As ConexionInfo)
        MyBase.New(ci)
    End Sub

    Public Overrides Function NewConnection() As System.Data.Common.DbConnection
        Return New OleDbConnection(ConInfo.ConnectionString)
    End Function

    Public Overrides Function NewCommand(ByVal commandText As String , ByVal Conn As DbConnection) As DbCommand
        ' DirectCast needs Conn to be an OleDbConnection at run time, so a connection from another
        ' provider throws InvalidCastException instead of being converted.
        Return New OleDbCommand(commandText, DirectCast(Conn, OleDbConnection))
    End Function

    Public Overrides Function NewDataAdapter() As System.Data.Common.DbDataAdapter
        Return New OleDbDataAdapter() 
    End Function

    Public Overrides Function NewDbParameter() As DbParameter
        Return New OleDbParameter()
    End Function
End Class
