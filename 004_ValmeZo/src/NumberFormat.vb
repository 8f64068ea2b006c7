Imports Sydadex.Sql

<SDL("NUMBER FORMAT")> _
<Description(GetType(Language.Literals), "Number")> _
Public Class NumberFormat
	Implements IFormat

	<DontSerializeDefaultValue> _
					Public Property NumberOfDecimals As Integer
	<DontSerializeDefaultValue, DefaultValue(True)> _
					Public Property ShowThousandsSeparator As Boolean

    ''' <summary>
    ''' Both constructors set the separator to True, matching the DefaultValue(True) declared on the
    ''' property.
    ''' </summary>
    Public Sub New()
		ShowThousandsSeparator = True
    End Sub

    Public Sub New(ByVal numDecimals As Integer)
		ShowThousandsSeparator = True
        NumberOfDecimals = numDecimals
    End Sub

    Public Shared Function GetDisplayFormat(ByVal decimals As Integer, ByVal showSeparator As Boolean) As String
		' N groups thousands and F does not. For example, 2 decimals gives "N2", shown as
		' 1,234.50, or "F2", shown as 1234.50, under an en-US culture.
		Dim isoFormat = "N"
		If Not showSeparator Then
			isoFormat = "F"
		End If
		Return String.Format("{0}{1}", isoFormat, decimals)
    End Function

    Public Function DisplayFormat() As String Implements IFormat.DisplayFormat
		Return GetDisplayFormat(NumberOfDecimals, ShowThousandsSeparator)
    End Function

    Public Function ToWebFormat() As ColumnFormatWeb Implements IFormat.ToWebFormat
		Return New ColumnFormatWeb() With {.ColumnFormatType = ColumnFormatType.Number, .NumberDecimalDigits = NumberOfDecimals, .ShowThousandsSeparator = ShowThousandsSeparator}
    End Function

End Class
