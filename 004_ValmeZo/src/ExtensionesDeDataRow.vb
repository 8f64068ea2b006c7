' Turns a DataRow into the SQL statement that saves its pending change, picking INSERT, UPDATE or
' DELETE from RowState and serializing values with ExtensionesDeObject.SqlSerialize for the given
' dialect. Column lists come from the row's table and names pass through EncorchetaSiToca. Updates
' and deletes filter on primary key values. The other helpers read or adjust single cells: typed
' access that handles nulls, millisecond truncation, and a load-time conversion for timestamp
' columns.
Imports System.Runtime.CompilerServices
Imports Sydadex.Sql
Imports System.Data
Imports System.Globalization

''' <summary>
''' Métodos de extensión para DataRow
''' </summary>
Public Module ExtensionesDeDataRow

    <Extension()>
    Friend Function ColumnNamesBracketed(row As DataRow) As IEnumerable(Of String)
        Return row.ColumnNames.Select(Function(name) name.EncorchetaSiToca).ToList
    End Function

    <Extension()>
    Friend Function ColumnNames(row As DataRow) As IEnumerable(Of String)
        Return row.Table.ColumnNames
    End Function

    <Extension()>
    Friend Function PrimaryKeyColumns(row As DataRow) As IEnumerable(Of DataColumn)
        Return row.Table.PrimaryKeyColumns
    End Function
    <Extension()>
    Friend Function AllColumns(row As DataRow) As IEnumerable(Of DataColumn)
        Return row.Table.AllColumns
    End Function

    <Extension()>
    Friend Function NonPrimaryKeyColumns(row As DataRow) As IEnumerable(Of DataColumn)
        Return row.Table.NonPrimaryKeyColumns
    End Function

    <Extension()>
    Private Function TableName(row As DataRow) As String
        Return row.Table.TableName.EncorchetaSiToca
    End Function

    <Extension()>
    Private Function PrimeryKeyFilter(row As DataRow, dialect As SqlDialect) As String
        ' Key values are read from the Original version, so an update that changed a key still
        ' finds the stored row. If Id went from 5 to 7, the filter compares Id with the serialized
        ' 5. Deleted rows also keep only Original values.
        Return String.Join(" AND ", row.PrimaryKeyColumns.Select(Function(dc) $"{dc.ColumnName.EncorchetaSiToca}={ExtensionesDeObject.SqlSerialize(row(dc, DataRowVersion.Original), dialect)}"))
    End Function
    ''' <summary>
    ''' Instrucciones para que un IDataAdapter persista los cambios de una fila
    ''' </summary>
    <Extension()>
    Public Function DataAdapterSentence(row As DataRow, dialect As SqlDialect) As String
        ' Unchanged rows need no statement and give Nothing. Any other state, such as Detached,
        ' reaches the throw.
        If row.RowState = DataRowState.Unchanged Then Return Nothing
        If row.RowState = DataRowState.Added Then Return row.DataAdapterAddSentence(dialect)
        If row.RowState = DataRowState.Modified Then Return row.DataAdapterUpdateSentence(dialect)
        If row.RowState = DataRowState.Deleted Then Return row.DataAdapterDeleteSentence(dialect)
        Throw New NotImplementedException()
    End Function

    <Extension()>
    Private Function DataAdapterAddSentence(row As DataRow, dialect As SqlDialect) As String
        Dim cells = row.Table.AllColumns.Select(Function(dc) row.Cell(dc, dialect)).ToList
        ' Names come from ColumnNames and values from AllColumns. The statement is only valid
        ' while both list the table's columns in the same order.
        Return $"INSERT INTO {row.TableName}({row.ColumnNamesBracketed.JoinComma()}) values ({cells.JoinComma})"
    End Function

    <Extension()>
    Private Function DataAdapterUpdateSentence(row As DataRow, dialect As SqlDialect) As String
        ' Only non-key columns are assigned, using their current values. The keys identify the row
        ' in the WHERE clause instead.
        Dim set_ = row.NonPrimaryKeyColumns.Select(Function(dc) $"{dc.ColumnName.EncorchetaSiToca}={row.Cell(dc, dialect)}").JoinComma
        Return $"UPDATE {row.TableName} SET {set_} WHERE {row.PrimeryKeyFilter(dialect)}"
    End Function

    <Extension()>
    Private Function DataAdapterDeleteSentence(row As DataRow, dialect As SqlDialect) As String
        Return $"DELETE FROM {row.TableName} WHERE {row.PrimeryKeyFilter(dialect)}"
    End Function

    <Extension()>
    Friend Function Cell(row As DataRow, dc As DataColumn, dialect As SqlDialect) As String
        ' Reading the Current version of a deleted row throws, so deleted rows use Original
        ' values.
        Dim dsVersion = If(row.RowState = DataRowState.Deleted, DataRowVersion.Original, DataRowVersion.Current)
        Return ExtensionesDeObject.SqlSerialize(row(dc, dsVersion), dialect)
    End Function

    <Extension()>
    Public Function ToInvariant(row As DataRow, dc As DataColumn, Optional culture As CultureInfo = Nothing) As String
        If row.IsNull(dc) Then Return ""
        Return NeutralForm.FormatNeutral(row(dc), culture)
    End Function
    ''' <summary>
    ''' Pasa los milisengundos del campo fecha a 0
    ''' </summary>
    <Extension()>
    Public Sub TruncateMiliseconds(row As DataRow, column As DataColumn)

        If row.IsNull(column) Then Exit Sub
        Dim _d = CDate(row(column))
        ' The value is written only when there are milliseconds to drop. Cells already at whole
        ' seconds are left as they are.
        If _d.Millisecond > 0 Then row(column) = _d.TruncateMiliseconds()

    End Sub
    ''' <summary>
    ''' Si corresponde devuelve una transformación que rellena una fila con los datos que debe contener
    ''' </summary>
    <Extension()>
    Friend Function Transformation(column As DataColumn) As Action(Of Object())
        ' Byte-array columns whose schema type is timestamp are retyped to ULong, which DataColumn
        ' allows only while the table holds no data. The returned action reads the value at the
        ' captured index of each object array, takes its first eight bytes as the number and
        ' leaves DBNull alone.
        If column.DataType Is GetType(Byte()) AndAlso column.SqlType = "timestamp" Then
            column.DataType = GetType(ULong)
            Dim columnIndex = column.Table.Columns.IndexOf(column)
            Return Sub(row As Object())
                       If Not row(columnIndex) Is DBNull.Value Then row(columnIndex) = BitConverter.ToUInt64(CType(row(columnIndex), Byte()), 0)
                   End Sub
        End If
        ' Nothing tells the caller the column needs no conversion.
        Return Nothing
    End Function

    <Extension()>
    Public Function SqlType(column As DataColumn) As String

        ' If there is no DataAccessUtilities, or no schema row for the column, the result is an
        ' empty string.
        Dim s = Device.DataAccessUtilities?.GetSchemaRow(column)

        If s IsNot Nothing Then Return Tecnologia.SqlType(s)

        Return String.Empty

    End Function
    <Extension()>
    Public Function GetItem(Of T)(dr As DataRow, column As DataColumn) As T
        Return dr.GetItem(Of T)(column.ColumnName)
    End Function

    <Extension()>
    Public Function GetItem(Of T)(dr As DataRow, columnName As String) As T
        ' A null cell returns Nothing, which becomes the default of T, for example 0 for Integer.
        If dr.IsNull(columnName) Then Return Nothing
        Return CType(dr.Item(columnName), T)
    End Function

End Module
