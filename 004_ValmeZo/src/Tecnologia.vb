Imports System.Data.Common
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Text

''' <summary>
''' The ADO.NET provider that reaches a data source: SQL Server, OLE DB or ODBC.
''' </summary>
Public Class Tecnologia
    Public ReadOnly Property Provider As DataProviders

    Private Sub New(provider As DataProviders)
        Me.Provider = provider
    End Sub

    Public Shared Function Create(provider As DataProviders) As Tecnologia
        Return New Tecnologia(provider)
    End Function

    Private ReadOnly Property Factory As DbProviderFactory
        Get
            Select Case Provider
                Case DataProviders.OLEDB : Return OleDbFactory.Instance
                Case DataProviders.ODBC : Return OdbcFactory.Instance
                Case Else : Return SqlClientFactory.Instance
            End Select
        End Get
    End Property

    ''' <summary>
    ''' The messages the server prints (PRINT, RAISERROR with low severity) go to log, one a line.
    ''' </summary>
    Public Function NewConnection(log As StringBuilder) As DbConnection
        Dim connection = Factory.CreateConnection
        Dim sqlConnection = TryCast(connection, SqlConnection)
        If sqlConnection IsNot Nothing Then AddHandler sqlConnection.InfoMessage, Sub(sender, e) log.AppendLine(e.Message)
        Return connection
    End Function

    Public Function NewCommand() As DbCommand
        Return Factory.CreateCommand
    End Function

    Public Function NewDataAdapter() As DbDataAdapter
        Return Factory.CreateDataAdapter
    End Function

    ''' <summary>
    ''' The SQL type of a column from its schema row, with its length for text and binary types and
    ''' its precision and scale for decimals: "nvarchar(50)", "decimal(18,2)", "int".
    ''' </summary>
    Public Shared Function SqlType(schemaRow As DataRow) As String
        Dim name = CStr(schemaRow("DataTypeName"))
        Select Case name.ToLowerInvariant
            Case "char", "nchar", "varchar", "nvarchar", "binary", "varbinary"
                Dim size = CInt(schemaRow("ColumnSize"))
                Return $"{name}({If(size <= 0 OrElse size > 8000, "max", size.ToString)})"
            Case "decimal", "numeric"
                Return $"{name}({schemaRow("NumericPrecision")},{schemaRow("NumericScale")})"
            Case Else
                Return name
        End Select
    End Function

    ''' <summary>
    ''' A copy of the connection with no database named, so it opens on the server's default one.
    ''' </summary>
    Public Shared Function CloneWithoutDefaultDatabase(connection As IDataSource) As IDataSource
        Return connection.CloneWithDefaultDatabase(Nothing)
    End Function
End Class
