' Returns a column's name and SQL type, built from its schema row, or an empty string when no
' schema row is available.
Imports System.Runtime.CompilerServices
Imports ValmeZo

Public Module ExtensionesDeDataColumn

    <Extension>
    Public Function NameAndSqlType(column As DataColumn) As String

        Dim schema = Device.DataAccessUtilities?.GetSchemaRow(column)
        If schema IsNot Nothing Then Return CreateTableBuilder.NameAndSqlType(schema)
        Return String.Empty

    End Function

End Module
