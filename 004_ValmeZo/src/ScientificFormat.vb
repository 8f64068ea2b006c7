Imports Sydadex.Sql

''' <summary>
''' Formats numbers in scientific notation: DisplayFormat turns NumberOfDecimals into a .NET "E"
''' format string, while ToWebFormat returns a new ColumnFormatWeb that carries none of those
''' settings.
''' </summary>
<SDL("SCIENTIFIC FORMAT")> _
<Description(GetType(Language.Literals), "Scientific")> _
Public Class ScientificFormat
	Implements IFormat


	''' <summary>
	''' Left at 0, this gives the format "E0", so 12345 displays as 1E+004.
	''' </summary>
	<DontSerializeDefaultValue> _
	Public Property NumberOfDecimals As Integer
	''' <summary>
	''' Example: 2 decimals gives "E2", so 12345 displays as 1.23E+004.
	''' </summary>
	Public Function DisplayFormat() As String Implements IFormat.DisplayFormat
		Return String.Format("E{0}", Me.NumberOfDecimals)
    End Function

    Public Function ToWebFormat() As ColumnFormatWeb Implements IFormat.ToWebFormat
		Return New ColumnFormatWeb()
    End Function

End Class
