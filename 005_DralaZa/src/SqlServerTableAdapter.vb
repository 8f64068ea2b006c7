Imports System.Text

'Contenedor de métodos que cargan, descargan y actualizan tablas
Public Class SqlServerTableAdapter
    ''' <summary>
    ''' Table whose schema drives every generated statement and which Fill loads; set once in the
    ''' constructor.
    ''' </summary>
    Dim DataTable As DataTable
    Dim DataAdapter As SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Used by every generated command; Fill lets the adapter open it, but DeleteTodaLaTabla needs
    ''' it already open.
    ''' </summary>
    Dim connection As SqlClient.SqlConnection

    Public Sub New(ByVal t As DataTable, ByVal c As SqlClient.SqlConnection)
        DataTable = t
        DataAdapter = New SqlClient.SqlDataAdapter
        connection = c
    End Sub

    ''' <summary>
    ''' Seconds applied to the select command on each Fill; -1 leaves the command's own timeout in
    ''' place.
    ''' </summary>
    Dim _FillTableTimeout As Integer = 120

    Public Property FillTableTimeout() As Integer
        Get
            Return _FillTableTimeout
        End Get
        Set(ByVal value As Integer)
            _FillTableTimeout = value
        End Set
    End Property

    Public Sub Fill()
        ' The select is built only on the first Fill and then reused; it lists all columns,
        ' auto-increment ones included.
        If DataAdapter.SelectCommand Is Nothing Then
            Dim strsql As String = String.Format("SELECT {0} FROM {1}", ListaTodosCampos, DataTable.TableName)
            DataAdapter.SelectCommand = New SqlClient.SqlCommand(strsql, connection)
        End If
        If FillTableTimeout <> -1 Then
            DataAdapter.SelectCommand.CommandTimeout = FillTableTimeout
        End If
        Try
            DataAdapter.Fill(DataTable)
        Catch ex As Exception
            Throw New ApplicationException("Ha ocurrido un error al cargar la tabla " & DataTable.TableName, ex)
        End Try
    End Sub

    Public Sub DeleteTodaLaTabla()
        Dim s As String = String.Format("DELETE FROM {0}", DataTable.TableName)
        Dim c As New SqlClient.SqlCommand(s, connection)
        Try
            c.ExecuteNonQuery()
        Catch ex As Exception
            Throw New ApplicationException("Ha ocurrido un error al eliminar la tabla la tabla " & DataTable.TableName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Set by InitAdapter; commands are built once and reused, so columns added to the table later
    ''' are not reflected.
    ''' </summary>
    Dim AdpaterIniciado As Boolean
    ''' <summary>
    ''' Builds the insert, update and delete commands from the table's columns and primary key.
    ''' Update and delete exist only when the key has exactly one column; a table without one can
    ''' only insert.
    ''' </summary>
    Public Sub InitAdapter()
        Dim tn As String = DataTable.TableName

        Dim dtm As New Common.DataTableMapping
        ' "Table" is the default source name the adapter uses, mapped here to the table's own
        ' name, with each column mapped to itself.
        dtm.SourceTable = "Table"
        dtm.DataSetTable = tn

        For Each dc As DataColumn In DataTable.Columns
            dtm.ColumnMappings.Add(dc.ColumnName, dc.ColumnName)
        Next
        DataAdapter.TableMappings.Clear()
        DataAdapter.TableMappings.Add(dtm)

        Dim isql As String
        Dim dsql As String = ""
        Dim usql As String = ""

        If DataTable.PrimaryKey.Count = 1 Then 'Si la tabla tiene PK definida
            Dim pk As DataColumn = DataTable.PrimaryKey.First
            ' The key is matched through @PK, which takes the row's Original value, so an update
            ' that changes the key still finds the stored row.
            Dim condicion As String = String.Format("WHERE {0}=@PK", pk) 'Generamos el código de comparación para la PK
            dsql = String.Format("DELETE FROM {0} {1}", tn, condicion) 'El comando para borrar se forma con el campo PK parametrizado.
            ' The SET list and the insert list skip auto-increment columns.
            usql = String.Format("UPDATE {0} SET {1} {2}", tn, ListaCampos("{0}=@{0}"), condicion)
        End If

        isql = String.Format("INSERT INTO {0}({1}) values ({2})", tn, ListaCampos(), ListaCampos("@{0}"))

        If DataTable.PrimaryKey.Count = 1 AndAlso DataTable.PrimaryKey.First.AutoIncrement Then
            Dim pkcas As String = DataTable.PrimaryKey.First.ColumnName
            ' For an auto-increment key the insert is followed by a select of the new row by
            ' SCOPE_IDENTITY, and the adapter copies the returned values, including the generated
            ' key, back into the DataRow.
            isql &= vbCrLf & String.Format("SELECT {0} FROM {1} WHERE {2} = SCOPE_IDENTITY()", ListaTodosCampos(), tn, pkcas)
        End If

        DataAdapter.InsertCommand = New SqlClient.SqlCommand(isql, connection)
        If dsql <> "" Then DataAdapter.DeleteCommand = New SqlClient.SqlCommand(dsql, connection)
        If usql <> "" Then DataAdapter.UpdateCommand = New SqlClient.SqlCommand(usql, connection)

        If DataTable.PrimaryKey.Count = 1 Then
            ' Added before the column parameters and only to the commands that exist.
            AgregaParametros(DataTable.PrimaryKey.First, "PK", DataRowVersion.Original)
        End If

        For Each dc As DataColumn In DataTable.Columns
            AgregaParametros(dc)
        Next
        AdpaterIniciado = True
    End Sub

    Public Sub Update(ByVal t As DataTable)
        If AdpaterIniciado = False Then
            InitAdapter()
        End If
        Try
            DataAdapter.Update(t)
        Catch ex As Exception
            Throw New ApplicationException("Ha ocurrido un error al actualizar la tabla " & DataTable.TableName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Saves one row; on failure the message names the failed operation from RowState, and for a
    ''' row in no pending state it also adds the state and the update text, then the first column's
    ''' name.
    ''' </summary>
    Public Sub Update(ByVal r As DataRow)
        If AdpaterIniciado = False Then
            InitAdapter()
        End If
        Try
            DataAdapter.Update(New DataRow() {r})
        Catch ex As Exception
            Dim tn As String = r.Table.TableName
            Dim sb As StringBuilder = New StringBuilder
            sb.AppendLine(ex.Message)
            sb.AppendLine()
            If r.RowState = DataRowState.Modified Then
                sb.AppendLine(String.Format("No es posible actualizar un registro de la tabla '{0}'", tn))
            ElseIf r.RowState = DataRowState.Deleted Then
                sb.AppendLine(String.Format("No es posible eliminar un registro de la tabla '{0}'", tn))
            ElseIf r.RowState = DataRowState.Added Then
                sb.AppendLine(String.Format("No es posible agregar un registro de la tabla '{0}'", tn))
            Else
                sb.AppendLine(String.Format("No es posible modificar un registro de la tabla '{0}'", tn))
                sb.AppendLine()
                sb.AppendLine("RowState: " & r.RowState.ToString)
                sb.AppendLine(DataAdapter.UpdateCommand.CommandText)
            End If
            sb.AppendLine()
            sb.AppendLine(r.Table.Columns(0).ColumnName)
            Throw New ApplicationException(sb.ToString, ex)
        End Try
    End Sub

    Private Sub AgregaParametros(ByVal dc As DataColumn)
        AgregaParametros(dc, dc.ColumnName, DataRowVersion.Current)
    End Sub

    Private Sub AgregaParametros(ByVal dc As DataColumn, ByVal ParameterName As String, ByVal version As DataRowVersion)
        Dim p As New SqlClient.SqlParameter
        ' The .NET type name is converted to the DbType member of the same name, e.g. Int32 to
        ' DbType.Int32, which the parameter maps to SqlDbType.Int; a type with no matching DbType
        ' name fails with the message below.
        Dim convert As System.ComponentModel.TypeConverter = System.ComponentModel.TypeDescriptor.GetConverter(p.DbType)
        Dim t As SqlDbType
        Try
            ' Byte() has no DbType of that name, so it is mapped to Image directly.
            If dc.DataType Is GetType(Byte()) Then
                t = SqlDbType.Image
            Else
                p.DbType = CType(convert.ConvertFrom(dc.DataType.Name), DbType)
                t = p.SqlDbType
            End If
        Catch ex As Exception
            Throw New ApplicationException(String.Format("No es posible convertir el tipo {0} de {1}.{2}", dc.DataType.Name, dc.Table.TableName, dc.ColumnName), ex)
        End Try
        ' Three separate parameters because a SqlParameter can belong to only one command's
        ' collection at a time.
        Dim d As New SqlClient.SqlParameter
        Dim i As New SqlClient.SqlParameter
        Dim u As New SqlClient.SqlParameter
        d.SqlDbType = t
        i.SqlDbType = t
        u.SqlDbType = t
        d.ParameterName = "@" & ParameterName
        i.ParameterName = "@" & ParameterName
        u.ParameterName = "@" & ParameterName
        d.SourceColumn = dc.ColumnName
        i.SourceColumn = dc.ColumnName
        u.SourceColumn = dc.ColumnName
        d.SourceVersion = version
        i.SourceVersion = version
        u.SourceVersion = version
        ' Delete and update parameters are added only when those commands exist, so InitAdapter
        ' must create the commands before calling this.
        If DataAdapter.DeleteCommand IsNot Nothing Then DataAdapter.DeleteCommand.Parameters.Add(d)
        If DataAdapter.UpdateCommand IsNot Nothing Then DataAdapter.UpdateCommand.Parameters.Add(u)
        DataAdapter.InsertCommand.Parameters.Add(i)
    End Sub

    ''' <summary>
    ''' Lists every column, auto-increment ones included, as used by the select.
    ''' </summary>
    Private Function ListaTodosCampos() As String
        Return ListaCampos("{0}", False)
    End Function

    Private Function ListaCampos() As String
        Return ListaCampos("{0}", True)
    End Function

    Private Function ListaCampos(ByVal format As String) As String
        Return ListaCampos(format, True)
    End Function

    Private Function ListaCampos(ByVal format As String, ByVal OmitirAutoInc As Boolean) As String
        Dim sb As StringBuilder = New StringBuilder
        Dim first As Boolean = True
        For Each dc As DataColumn In DataTable.Columns
            ' Not applies to OmitirAutoInc alone, so auto-increment columns are skipped only when
            ' omission is requested.
            If Not OmitirAutoInc Or dc.AutoIncrement = False Then
                If Not first Then sb.Append(",")
                sb.AppendLine(String.Format(format, dc.ColumnName))
                first = False
            End If
        Next
        Return sb.ToString
    End Function

End Class
