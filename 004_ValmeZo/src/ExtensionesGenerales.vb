' Formats values as SQL text. ObjectToSqlFormat picks a form by runtime type: a business item
' gives its name with GUID, and expressions and queries give their GUID-bearing SQL. Anything else
' is serialized generically, with Nothing serialized as DBNull.
Imports System.Runtime.CompilerServices
Imports Sydadex.Sql

Public Module ExtensionesGenerales


    Public Function ObjectToSqlFormat(value As Object) As String
        If value Is Nothing Then Return SydadexSerialize(DBNull.Value)
        If TypeOf value Is ICommonBusinessItem Then
            Return DirectCast(value, ICommonBusinessItem).NameWithGuid
        ElseIf TypeOf value Is IExpression Then
            Return DirectCast(value, IExpression).SydadexSqlWithGuids
        ElseIf TypeOf value Is ISydadexConsulta Then
            Dim consulta = DirectCast(value, ISydadexConsulta)
            Return consulta.SydadexSql.ToExpression(consulta.Catalog).SydadexSqlWithGuids
        Else
            Return SydadexSerialize(value)
        End If
    End Function

    <Extension>
    Public Function ToSqlFormat(row As DataRow, columnName As String) As String
        ' A missing column and a DB null both give the literal NULL.
        If Not row.Table.Columns.Contains(columnName) OrElse row.IsNull(columnName) Then Return "NULL"
        Return ObjectToSqlFormat(row(columnName))
    End Function

End Module
