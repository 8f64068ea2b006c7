' Percentage column format defined by a decimal count, producing a .NET "P" format string for
' display and a Percentage web format.
Imports Sydadex.Sql

<SDL("PERCENTAGE FORMAT")> _
<Description(GetType(Language.Literals), "Percentage")> _
Public Class PercentageFormat
	Implements IFormat

	<DontSerializeDefaultValue> _
	Public Property NumberOfDecimals As Integer

	Public Sub New()
	End Sub

	Public Sub New(ByVal numDecimals As Integer)
		NumberOfDecimals = numDecimals
    End Sub

    Public Shared Function GetDisplayFormat(ByVal decimals As Integer) As String
		' The P specifier multiplies by 100 and adds the percent sign. For example, 1 decimal
		' gives "P1", so 0.125 shows as 12.5 with the culture's percent sign.
		Return String.Format("P{0}", decimals)
    End Function

    Public Function DisplayFormat() As String Implements IFormat.DisplayFormat
		Return GetDisplayFormat(NumberOfDecimals)
    End Function

    Public Function ToWebFormat() As ColumnFormatWeb Implements IFormat.ToWebFormat
		Return New ColumnFormatWeb() With {.ColumnFormatType = ColumnFormatType.Percentage, .NumberDecimalDigits = NumberOfDecimals}
    End Function

End Class
