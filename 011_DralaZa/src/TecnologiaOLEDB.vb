Imports System.Data.Common
Imports System.Data.OleDb
Imports ValmeZo
''' <summary>
''' La tecnología OLEDB.
''' </summary>
<MarkAttribute(DataProviders.OleDb)>
Public Class TecnologiaOLEDB
    Inherits Tecnologia


    ''' <summary>
    ''' Crea un comando OLE DB.
    ''' </summary>
    ''' <returns>El nuevo comando OLE DB.</returns>
    Public Overrides Function NewCommand() As DbCommand
        ' Returned unbound; the caller must set Connection and CommandText.
        Return New OleDbCommand
    End Function

    ''' <summary>
    ''' Crea una nueva conexi&oacute;n OLE DB.
    ''' </summary>
    ''' <returns>La nueva conexi&oacute;n OLE DB.</returns>
    Public Overrides Function NewConnection() As DbConnection
        ' Returns Nothing instead of throwing if the connection cannot be created.
        Try
            Return New OleDbConnection
        Catch ex As Exception
            ex.ExcepcionSilenciosa()
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Crea una nueva conexi&oacute;n OLE DB y a&ntilde;ade al StringBuilder especificado los mensajes de info de la conexi&oacute;n.
    ''' </summary>
    ''' <param name="log">El StringBuilder al que se a&ntilde;adir&aacute;n los mensajes de info de la conexi&oacute;n.</param>
    ''' <returns>La conexi&oacute;n OLE DB</returns>
    Public Overrides Function NewConnection(log As Text.StringBuilder) As DbConnection
        ' Uses the parameterless overload, which swallows construction failures.
        Dim conn As OleDbConnection = NewConnection()
        If log IsNot Nothing Then
            ' Appends each provider info message as a line. The connection holds log until it is
            ' discarded.
            AddHandler conn.InfoMessage, Sub(sender, args)
                                             log.AppendLine(args.Message)
                                         End Sub
        End If
        Return conn
    End Function

    ''' <summary>
    ''' Crea un nuevo adaptador de datos OLE DB.
    ''' </summary>
    ''' <returns>El nuevo adaptador de datos.</returns>
    Public Overrides Function NewDataAdapter() As DbDataAdapter
        Return New OleDbDataAdapter
    End Function

    ''' <summary>
    ''' Crea un nuevo par&aacute;metro OLE DB.
    ''' </summary>
    ''' <returns>El nuevo par&aacute;metro OLE DB.</returns>
    Public Overrides Function NewDbParameter() As DbParameter
        Return New OleDbParameter
    End Function
End Class
