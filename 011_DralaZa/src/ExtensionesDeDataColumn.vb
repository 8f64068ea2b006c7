Imports ValmeZo
Public Module ExtensionesDeDataColumn


#Region "String of schema"

    <Kit.NotForDevelopers>
    <Runtime.CompilerServices.Extension>
    Public Function NameAndSqlType(column As DataColumn) As String
        ' The null-conditional call gives Nothing when DataAccessUtilities is Nothing, so that
        ' case and a missing schema row both return an empty string.
        Dim row As DataRow = Device.DataAccessUtilities?.GetSchemaRow(column)
        If row IsNot Nothing Then
            Return CreateTableBuilder.NameAndSqlType(row)
        End If
        Return String.Empty
    End Function


#End Region

End Module
