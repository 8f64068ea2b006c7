Imports System.Globalization

Partial Public Module ExtensionesDeObject
    ''' <summary>
    ''' The value written as a literal of SQL: NULL for Nothing and DBNull, text between quotes
    ''' with its quotes doubled (N'...' in SQL Server), dates as 'yyyy-MM-ddTHH:mm:ss', booleans as
    ''' 1 or 0, and numbers with the invariant culture.
    ''' </summary>
    Public Function SqlSerialize(value As Object, dialect As SqlDialect) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return "NULL"
        Select Case True
            Case TypeOf value Is String, TypeOf value Is Char, TypeOf value Is Guid
                Dim text = "'" & value.ToString.Replace("'", "''") & "'"
                Return If(dialect = SqlDialect.SqlServer, "N" & text, text)
            Case TypeOf value Is Date
                Return "'" & DirectCast(value, Date).ToString("yyyy-MM-ddTHH:mm:ss", CultureInfo.InvariantCulture) & "'"
            Case TypeOf value Is Boolean
                Return If(DirectCast(value, Boolean), "1", "0")
            Case TypeOf value Is [Enum]
                Return Convert.ToInt64(value).ToString(CultureInfo.InvariantCulture)
            Case TypeOf value Is IFormattable
                Return DirectCast(value, IFormattable).ToString(Nothing, CultureInfo.InvariantCulture)
            Case Else
                Return "'" & value.ToString.Replace("'", "''") & "'"
        End Select
    End Function
End Module
