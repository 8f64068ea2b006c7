' Basic column format whose only setting is FormatType; the web format it produces carries no
' settings.
Imports Sydadex.Sql


<Description(GetType(Language.Literals), "Basics")> _
Public Class BasicFormat
	Implements IFormat

	<DontSerializeDefaultValue, DefaultValue(BasicFormatTypes.Default)> _
    Public Property FormatType() As BasicFormatTypes
	Public Function DisplayFormat() As String Implements IFormat.DisplayFormat
		' TextWithoutFormat gives an empty string, and every other type falls through to Nothing.
		If FormatType = BasicFormatTypes.TextWithoutFormat Then
			Return String.Empty
		End If
		Return Nothing
    End Function

    Public Function ToWebFormat() As ColumnFormatWeb Implements IFormat.ToWebFormat
		Return New ColumnFormatWeb()
    End Function

End Class
