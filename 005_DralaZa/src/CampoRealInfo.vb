''' <summary>
''' A column of a table as the connection's schema ("COLUMNS") gives it.
''' </summary>
Public Class CampoRealInfo

    Public Property Nombre As String
    Public Property OrdinalPosition As Integer
    Public Property DataType As String
    Public Property CharLongitud As Integer
    Public Property NumericPrecision As Integer
    Public Property NumericEscala As Integer
    Public Property EsPk As Boolean

    ''' <summary>
    ''' Each property takes the first listed schema column that the row has and that is not null, so
    ''' one constructor reads rows from providers that name columns differently: DataType reads
    ''' TYPE_NAME, else DATA_TYPE. COLUMN_SIZE stands in for both length and precision when the row
    ''' lacks the dedicated column.
    ''' </summary>
    Public Sub New(r As DataRow, primaryKeys As IEnumerable(Of String))
        Nombre = TablaRealInfo.Valor(r, "COLUMN_NAME")
        OrdinalPosition = Entero(TablaRealInfo.Valor(r, "ORDINAL_POSITION"))
        DataType = TablaRealInfo.Valor(r, "TYPE_NAME", "DATA_TYPE")
        CharLongitud = Entero(TablaRealInfo.Valor(r, "CHARACTER_MAXIMUM_LENGTH", "COLUMN_SIZE"))
        NumericPrecision = Entero(TablaRealInfo.Valor(r, "NUMERIC_PRECISION", "COLUMN_SIZE"))
        NumericEscala = Entero(TablaRealInfo.Valor(r, "NUMERIC_SCALE", "DECIMAL_DIGITS"))
        ' Key names match ignoring case; a Nothing list marks no column as key.
        EsPk = primaryKeys IsNot Nothing AndAlso primaryKeys.Contains(Nombre, StringComparer.OrdinalIgnoreCase)
    End Sub

    ''' <summary>
    ''' Missing, null or non-numeric text gives 0, since a failed TryParse leaves i at 0.
    ''' </summary>
    Private Shared Function Entero(s As String) As Integer
        Dim i As Integer
        Integer.TryParse(s, i)
        Return i
    End Function

End Class
