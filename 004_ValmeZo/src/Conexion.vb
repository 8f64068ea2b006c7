' Wraps one open database connection for a data source. The constructor picks a provider-specific
' factory from the data source's provider, creates the connection with a log buffer, sets the
' connection string and opens it. Query helpers create commands on that connection with no
' timeout, and DbCommand also records the latest command in LastCommand. ExecuteQuery fills a
' DataTable either in one load or row by row up to a cap. ExecuteTransaction commits a single
' statement, and disposing the object disposes the connection.
Imports System.IO
Imports System.Text
Imports Sydadex.Sql

Public Class Conexion
    Implements IDisposable

    Public Const DataTableDefaultName As String = "result"

    Private ReadOnly Tecnologia As Tecnologia
    ''' <summary>
    ''' Handed to the factory when the connection is created; ExecuteQuery clears it before each
    ''' query.
    ''' </summary>
    Public ReadOnly Log As New StringBuilder
    Public ReadOnly Connection As Data.Common.DbConnection

    Friend LastCommand As Data.Common.DbCommand

    ''' <summary>
    ''' Open is called here, so a bad connection string or an unreachable server throws from the
    ''' constructor.
    ''' </summary>
    Friend Sub New(ByVal ds As IDataSource)

        Tecnologia = tecnologia.Create(ds.DataProvider)
        Connection = Tecnologia.NewConnection(Log)
        Connection.ConnectionString = ds.ActualConnectionString
        Connection.Open()
    End Sub

    Public Sub Close()
        Connection.Close()
    End Sub

    Public Function EjecutarSentencia(sentencia As String) As Integer
        Return ExecuteNonQuery(sentencia)
    End Function

    Public Function GetSchemaTables() As DataTable
        Return Connection.GetSchema("TABLES")
    End Function

    Public Function GetCommand(commandText As String) As Data.Common.DbCommand
        Dim cmd As Data.Common.DbCommand = Tecnologia.NewCommand()
        cmd.Connection = Connection
        ' A CommandTimeout of 0 means no time limit in ADO.NET, so commands wait as long as the
        ' server takes.
        cmd.CommandTimeout = 0
        cmd.CommandText = commandText
        Return cmd
    End Function

    Public Function DbCommand(ByVal sql As String) As Data.Common.DbCommand
        LastCommand = Tecnologia.NewCommand
        LastCommand.Connection = Connection
        ' Leading semicolons are removed, so ";;SELECT 1" becomes "SELECT 1". Unlike GetCommand,
        ' this method also records the command in LastCommand.
        LastCommand.CommandText = sql.TrimStart(";"c)
        LastCommand.CommandTimeout = 0
        Return LastCommand
    End Function

    Public Function ExecuteNonQuery(sql As String) As Integer
        Using cmd = DbCommand(sql)
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    Public Function ExecuteScalar(sql As String) As Object
        Using cmd = DbCommand(sql)
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' The command is disposed on return, but the reader it produced stays open and belongs to the
    ''' caller, who must close it.
    ''' </summary>
    Public Function ExecuteReader(sql As String, behaviour As CommandBehavior) As Data.Common.DbDataReader
        Using cmd = DbCommand(sql)
            Return cmd.ExecuteReader(behaviour)
        End Using
    End Function

    Public Function ExecuteReader(sql As String) As Data.Common.DbDataReader
        Using cmd = DbCommand(sql)
            Return cmd.ExecuteReader()
        End Using
    End Function

    ''' <summary>
    ''' With maxRows omitted, DataSet.Load reads every row. With a value, columns are built from the
    ''' reader schema and rows are copied one at a time until the count reaches the cap, so maxRows
    ''' 100 stops after the 100th row. The reader schema is kept in
    ''' ExtendedProperties("TableSchema").
    ''' </summary>
    Public Function ExecuteQuery(sql As String, Optional ByVal maxRows As Integer? = Nothing) As DataTable
        Dim dt As New DataTable(DataTableDefaultName)
        Log.Clear()
        Using dr As Data.Common.DbDataReader = ExecuteReader(sql)
            Dim dt_schema = dr.GetSchemaTable()
            dt.ExtendedProperties.Add("TableSchema", dt_schema)
            If Not maxRows.HasValue Then
                ' Load works through the table's DataSet. Columns are then made writable because
                ' the loaded schema may mark some of them read-only.
                dt.AssignDataSet()
                dt.DataSet.Load(dr, LoadOption.PreserveChanges, {dt})
                For Each col As DataColumn In dt.Columns
                    col.ReadOnly = False
                Next
            Else
                ' The schema's ColumnName column is read-only; it is unlocked only while blank
                ' or repeated names are replaced.
                dt_schema.Columns("ColumnName").ReadOnly = False
                Dim transformations As New List(Of Action(Of Object()))
                For i = 0 To dt_schema.Rows.Count - 1 Step 1
                    Dim columnName As String = dt_schema.Rows(i)("ColumnName")
                    If columnName.IsNullOrEmpty OrElse dt.Columns.Contains(columnName) Then
                        ' A blank or repeated name at index 2 becomes "column_3", so every column gets a
                        ' usable, unique-by-position name.
                        columnName = $"column_{i + 1}"
                        dt_schema.Rows(i)("ColumnName") = columnName
                    End If
                    Dim dcType = dt_schema.Rows(i)("DataType")
                    Dim dc As DataColumn = dt.Columns.Add(columnName, dcType)
                    ' Each collected transformation receives the whole row's values array before
                    ' the row is added, so it may rewrite any position.
                    Dim tranf = dc.Transformation
                    If tranf IsNot Nothing Then
                        transformations.Add(tranf)
                    End If
                    dc.ReadOnly = False
                Next
                dt_schema.Columns("ColumnName").ReadOnly = True
                ' With maxRows 0, one row is read and the loop then stops, leaving the table
                ' empty. A negative maxRows never matches the count, so every row is read.
                Do While dr.Read AndAlso (Not maxRows.HasValue OrElse dt.Rows.Count <> maxRows.Value)
                    Dim values(dr.FieldCount - 1) As Object
                    dr.GetValues(values)
                    transformations.ForEach(Sub(tranf) tranf.Invoke(values))
                    ' Passing False leaves each new row in the Added state instead of accepting
                    ' it.
                    dt.LoadDataRow(values, False)
                Loop
            End If
        End Using
        Return dt
    End Function

    Public Function ExecuteSelect(sql As String) As Data.DataTable
        Dim da As Data.Common.DbDataAdapter = Tecnologia.NewDataAdapter()
        Dim dt As New Data.DataTable
        ' Null or empty SQL returns an empty table with no columns and never touches the database.
        If Not String.IsNullOrEmpty(sql) Then
            da.SelectCommand = Tecnologia.NewCommand()
            da.SelectCommand.Connection = Connection
            da.SelectCommand.CommandText = sql
            da.Fill(dt)
        End If
        Return dt
    End Function

    Public Sub ExecuteTransaction(sql As String)
        Using tr = Connection.BeginTransaction
            Using cmd = GetCommand(sql)
                cmd.Transaction = tr
                ' If this throws, Commit is never reached and disposing the transaction rolls it back.
                cmd.ExecuteNonQuery
                tr.Commit()
            End Using
        End Using
    End Sub

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The flag makes disposal happen once; later calls do nothing.
        If Not Me.disposedValue Then
            If disposing Then
                If Connection IsNot Nothing Then Connection.Dispose()
            End If
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
