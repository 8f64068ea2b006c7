Imports Sydadex.Framework

''' <summary>
''' ODBC provider for Conexion: each factory override returns the System.Data.Odbc type, and
''' connections use the connection string from ConInfo.
''' </summary>
Friend Class ConexionODBC
    Inherits Conexion

    Public Sub New(ByVal ci As ConexionInfo)
        MyBase.New(ci)
    End Sub

    Public Overrides Function NewConnection() As Common.DbConnection
        Return New Odbc.OdbcConnection(ConInfo.ConnectionString)
    End Function

    Public Overrides Function NewCommand(ByVal commandText As String, ByVal c As Common.DbConnection) As Common.DbCommand
        ' The connection passed in must be an OdbcConnection, otherwise the cast throws.
        Return New Odbc.OdbcCommand(commandText, CType(c, Odbc.OdbcConnection))
    End Function

    Public Overrides Function NewDataAdapter() As System.Data.Common.DbDataAdapter
        Return New Odbc.OdbcDataAdapter
    End Function

    Public Overrides Function NewDbParameter() As Common.DbParameter
        Return New Odbc.OdbcParameter
    End Function

End Class
