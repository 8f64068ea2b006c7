Imports System.Data.Common
Imports System.Data.Odbc
Imports ValmeZo
''' <summary>
''' La tecnología ODBC.
''' </summary>
<MarkAttribute(DataProviders.Odbc)>
Public Class TecnologiaODBC
    Inherits Tecnologia

    ''' <summary>
    ''' Devuelve el nombre predeterminado del proveedor de Excel.
    ''' </summary>
    Public Const DefaultExcelDriver As String = "{Microsoft Excel Driver (*.xls, *.xlsx, *.xlsm, *.xlsb)}"

    ''' <summary>
    ''' Crea una nueva conexi&oacute;n ODBC.
    ''' </summary>
    ''' <returns>La nueva conexi&oacute;n ODBC.</returns>
    Public Overrides Function NewConnection() As DbConnection
        ' Returns Nothing instead of throwing if the connection cannot be created.
        Try
            Return New OdbcConnection
        Catch ex As Exception
            ex.ExcepcionSilenciosa
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Crea una nueva conexion ODBC y a&ntilde;ade al StringBuilder especificado los mensajes de info de la conexi&oacute;n.
    ''' </summary>
    ''' <param name="log">El StringBuilder al que se a&ntilde;adir&aacute;n los mensajes de info de la conexi&oacute;n.</param>
    ''' <returns>La conexi&oacute;n ODBC</returns>
    Public Overrides Function NewConnection(log As Text.StringBuilder) As DbConnection
        ' NewConnection here is the parameterless overload. The cast assumes it yields an
        ' OdbcConnection.
        Dim conn = DirectCast(NewConnection, OdbcConnection)
        If log IsNot Nothing Then
            ' Appends each driver info message as a line. The connection holds log until it is
            ' discarded.
            AddHandler conn.InfoMessage, Sub(sender, args)
                                             log.AppendLine(args.Message)
                                         End Sub
        End If
        Return conn
    End Function

    ''' <summary>
    ''' Crea un nuevo comando ODBC.
    ''' </summary>
    ''' <returns>El nuevo comando ODBC.</returns>
    Public Overrides Function NewCommand() As DbCommand
        ' Returned unbound; the caller must set Connection and CommandText.
        Return New OdbcCommand
    End Function

    ''' <summary>
    ''' Crea un nuevo adaptador de datos ODBC.
    ''' </summary>
    ''' <returns>El nuevo adaptador de datos.</returns>
    Public Overrides Function NewDataAdapter() As DbDataAdapter
        ' Returned without commands; the caller must set SelectCommand before filling.
        Return New OdbcDataAdapter
    End Function

    ''' <summary>
    ''' Crea un nuevo par&aacute;metro ODBC.
    ''' </summary>
    ''' <returns>El nuevo par&aacute;metro ODBC.</returns>
    Public Overrides Function NewDbParameter() As DbParameter
        Return New OdbcParameter
    End Function
End Class
