Imports Sydadex.Sql

' Error de Stylecop con esto: XML Comment for field 'X' is not allowed on private, internal, partial or testable types
#Disable Warning SA1629 ' Documentation text must end with a period

''' <summary>
''' Alberga valores de formato en el caso de que la columna sea calculada
''' </summary>
<SDL("COLUMN FORMAT", SerializationModes.Default Or SerializationModes.Database)>
Public Interface IColumnFormatWeb
    ''' <summary>
    ''' Unset, this is Text (0).
    ''' </summary>
    Property ColumnFormatType As ColumnFormatType

    Property NumberDecimalDigits As Integer

    Property ShowThousandsSeparator As Boolean

    Property DateFormat As String

    Property CurrencySymbol As String

End Interface

#Enable Warning SA1629 ' Documentation text must end with a period
