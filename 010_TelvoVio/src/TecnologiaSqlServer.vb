' Supplies the SqlClient versions of the connection, command, data adapter and parameter that
' Tecnologia requires, for the provider marked DataProviders.SqlServer.
Imports System.Data.Common
Imports System.Data.SqlClient
Imports ValmeZo

<MarkAttribute(DataProviders.SqlServer)>
Public Class TecnologiaSqlServer : Inherits Tecnologia

    Public Sub New()

    End Sub

    Public Overrides Function NewConnection() As DbConnection
        Dim conn As DbConnection
        Try
            ' With FireInfoMessageEventOnUserErrors off, errors of severity 11 or higher raise
            ' SqlException instead of reaching InfoMessage, so the log only gathers informational
            ' messages.
            conn = New SqlConnection With {.FireInfoMessageEventOnUserErrors = False}
            Return conn
        Catch ex As Exception
            ex.ExcepcionSilenciosa
        End Try
        Return Nothing
    End Function

    Public Overrides Function NewConnection(log As System.Text.StringBuilder) As DbConnection
        Dim conn = CType(NewConnection(), SqlConnection)
        If log IsNot Nothing Then AddHandler conn.InfoMessage,
                Sub(sender As Object, args As SqlInfoMessageEventArgs)
                    ' Each server message, such as PRINT output, is appended as a line when a log
                    ' is given.
                    log.AppendLine(args.Message)
                End Sub
        Return conn
    End Function

    Public Overrides Function NewCommand() As DbCommand
        Return New SqlCommand
    End Function

    Public Overrides Function NewDataAdapter() As DbDataAdapter
        Return New SqlDataAdapter
    End Function

    Public Overrides Function NewDbParameter() As DbParameter
        Return New SqlParameter
    End Function

End Class
