Imports System.Data.Common
Imports System.Data.SqlClient
Imports ValmeZo
''' <summary>
''' La tecnología SQL Server.
''' </summary>
<MarkAttribute(DataProviders.SqlServer)>
Public Class TecnologiaSqlServer
    Inherits Tecnologia

    ''' <summary>
    ''' Crea una nueva conexión SQL Server.
    ''' </summary>
    ''' <returns>La nueva conexión SQL Server.</returns>
    Public Overrides Function NewConnection() As DbConnection
        ' Returns Nothing instead of throwing if the connection cannot be created.
        Try
            ' With this off, server errors raise SqlException instead of arriving as InfoMessage
            ' events.
            Return New SqlConnection With {.FireInfoMessageEventOnUserErrors = False}
        Catch ex As Exception
            ex.ExcepcionSilenciosa()
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Crea una nueva conexion SQL Server y a&ntilde;ade al StringBuilder especificado los mensajes de info de la conexi&oacute;n.
    ''' </summary>
    ''' <param name="log">El StringBuilder al que se a&ntilde;adir&aacute;n los mensajes de info de la conexi&oacute;n.</param>
    ''' <returns>La conexi&oacute;n SQL Server</returns>
    Public Overrides Function NewConnection(log As Text.StringBuilder) As DbConnection
        ' Calls the parameterless overload, so construction failures are swallowed there.
        Dim conn As SqlConnection = NewConnection()
        If log IsNot Nothing Then
            ' The handler keeps a reference to log for as long as the connection lives. Each
            ' message becomes one line.
            AddHandler conn.InfoMessage, Sub(sender, args)
                                             log.AppendLine(args.Message)
                                         End Sub
        End If
        Return conn
    End Function

    ''' <summary>
    ''' Crea un comando SQL Server.
    ''' </summary>
    ''' <returns>El nuevo comando SQL Server.</returns>
    Public Overrides Function NewCommand() As DbCommand
        Return New SqlCommand
    End Function

    ''' <summary>
    ''' Crea un nuevo adaptador de datos SQL.
    ''' </summary>
    ''' <returns>El nuevo adaptador de datos.</returns>
    Public Overrides Function NewDataAdapter() As DbDataAdapter
        Return New SqlDataAdapter()
    End Function

    ''' <summary>
    ''' Crea un nuevo par&aacute;metro SQL.
    ''' </summary>
    ''' <returns>El nuevo par&aacute;metro SQL.</returns>
    Public Overrides Function NewDbParameter() As DbParameter
        ' Each call returns a new, unattached parameter.
        Return New SqlParameter()
    End Function
End Class
