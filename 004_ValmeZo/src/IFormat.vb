''' <summary>
''' A column format, given as display text and as a web format.
''' </summary>
Public Interface IFormat
    Function DisplayFormat() As String
    Function ToWebFormat() As ColumnFormatWeb
End Interface
