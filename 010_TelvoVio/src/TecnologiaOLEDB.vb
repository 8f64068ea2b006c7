' Supplies the OLE DB versions of the command, connection, data adapter and parameter that
' Tecnologia requires, for the provider marked DataProviders.Oledb.
Imports System.Data.Common
Imports System.Data.OleDb
Imports ValmeZo

<MarkAttribute(DataProviders.Oledb)>
Public Class TecnologiaOLEDB : Inherits Tecnologia

    Public Sub New()

    End Sub

    Public Overrides Function NewCommand() As DbCommand
        Return New OleDbCommand
    End Function

    Public Overrides Function NewConnection() As DbConnection
        Try
            ' If creating the connection fails, the exception goes to ExcepcionSilenciosa and
            ' Nothing is returned.
            Return New OleDbConnection
        Catch ex As Exception
            ex.ExcepcionSilenciosa
        End Try
        Return Nothing
    End Function

    Public Overrides Function NewConnection(log As System.Text.StringBuilder) As DbConnection
        Dim conn = CType(NewConnection(), OleDbConnection)
        ' When a log is given, each informational message from the provider is appended to it as a
        ' line; a null log leaves the connection without a handler.
        If log IsNot Nothing Then AddHandler conn.InfoMessage,
                Sub(sender As Object, args As OleDbInfoMessageEventArgs)
                    log.AppendLine(args.Message)
                End Sub
        Return conn
    End Function

    Public Overrides Function NewDataAdapter() As DbDataAdapter
        Return New OleDbDataAdapter
    End Function

    Public Overrides Function NewDbParameter() As DbParameter
        Return New OleDbParameter
    End Function

End Class
