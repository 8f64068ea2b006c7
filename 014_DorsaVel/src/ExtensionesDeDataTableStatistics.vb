Imports System.Runtime.CompilerServices

''' <summary>Per-column statistics of a table, and whether some columns tell its rows apart.</summary>
Public Module ExtensionesDeDataTableStatistics

    ''' <summary>One row per column: name, type, values, empty values, distinct values, minimum and maximum.</summary>
    <Extension>
    Public Function Statistics(dt As DataTable) As DataTable
        Dim result As New DataTable("Statistics")
        result.Columns.Add("ColumnName", GetType(String))
        result.Columns.Add("DataType", GetType(String))
        result.Columns.Add("Values", GetType(Integer))
        result.Columns.Add("Nulls", GetType(Integer))
        result.Columns.Add("Distinct", GetType(Integer))
        result.Columns.Add("Min", GetType(String))
        result.Columns.Add("Max", GetType(String))
        For Each col As DataColumn In dt.Columns
            Dim values = dt.Rows.Cast(Of DataRow).Select(Function(r) r(col)).Where(Function(v) Not TypeOf v Is DBNull).ToList
            Dim ordered = If(GetType(IComparable).IsAssignableFrom(col.DataType), values.OrderBy(Function(v) v).ToList, New List(Of Object))
            result.Rows.Add(col.ColumnName, col.DataType.Name, values.Count, dt.Rows.Count - values.Count, values.Distinct.Count,
                            ordered.FirstOrDefault?.ToString, ordered.LastOrDefault?.ToString)
        Next
        Return result
    End Function

    ''' <summary>How many different combinations of the columns' values the rows have.</summary>
    Public Class UniqueCandidatesResult
        Public Property DistinctValuesCount As Integer
        ''' <summary>True when every row has its own combination.</summary>
        Public Property AreUniqueCandidates As Boolean
    End Class

    Public Function CheckUniqueCandidates(dt As DataTable, columns As IEnumerable(Of DataColumn)) As UniqueCandidatesResult
        Dim distintos = dt.Rows.Cast(Of DataRow).Select(Function(r) String.Join(ChrW(0), columns.Select(Function(c) Convert.ToString(r(c), Globalization.CultureInfo.InvariantCulture) & If(TypeOf r(c) Is DBNull, ChrW(1), "")))).Distinct.Count
        Return New UniqueCandidatesResult With {.DistinctValuesCount = distintos, .AreUniqueCandidates = distintos = dt.Rows.Count}
    End Function

End Module
