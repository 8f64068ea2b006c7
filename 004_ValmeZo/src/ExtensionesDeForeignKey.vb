Imports System.Runtime.CompilerServices

Public Module ExtensionesDeForeignKey
    ''' <summary>
    ''' Whether the column is one of the source columns of any of the foreign keys.
    ''' </summary>
    <Extension>
    Public Function IsFK(foreignKeys As IEnumerable(Of IForeignKey), columnName As String) As Boolean
        If foreignKeys Is Nothing Then Return False
        Return foreignKeys.Any(Function(fk) fk.ColumnNames IsNot Nothing AndAlso fk.ColumnNames.Contains(columnName, StringComparer.OrdinalIgnoreCase))
    End Function
End Module
