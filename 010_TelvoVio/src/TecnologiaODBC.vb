' Supplies the ODBC versions of the connection, command, data adapter and parameter that
' Tecnologia requires, for the provider marked DataProviders.ODBC.
Imports System.Data.Common
Imports System.Data.Odbc
Imports ValmeZo

<MarkAttribute(DataProviders.ODBC)>
Public Class TecnologiaODBC : Inherits Tecnologia

    Public Sub New()

    End Sub

    Public Overrides Function NewConnection() As DbConnection
        Try
            ' If creating the connection fails, the exception goes to ExcepcionSilenciosa and the
            ' method returns Nothing.
            Return New OdbcConnection
        Catch ex As Exception
            ex.ExcepcionSilenciosa
        End Try
        Return Nothing
    End Function

    Public Overrides Function NewConnection(log As System.Text.StringBuilder) As DbConnection
        Dim conn = CType(NewConnection(), OdbcConnection)
        ' When a log is given, each informational message from the driver is appended to it as a
        ' line; with no log, no handler is attached.
        If log IsNot Nothing Then AddHandler conn.InfoMessage,
                Sub(sender As Object, args As OdbcInfoMessageEventArgs)
                    log.AppendLine(args.Message)
                End Sub
        Return conn
    End Function

    Public Overrides Function NewCommand() As DbCommand
        Return New OdbcCommand
    End Function

    Public Overrides Function NewDataAdapter() As DbDataAdapter
        Return New OdbcDataAdapter
    End Function

    Public Overrides Function NewDbParameter() As DbParameter
        Return New OdbcParameter
    End Function

End Class
