' Image column format with no settings: DisplayFormat gives Nothing, so no format string applies,
' and the web format is empty.
Imports Sydadex.Sql

<SDL("IMAGE FORMAT")> _
<Description(GetType(Language.Literals), "Image")> _
Public Class ImageFormat
	Implements IFormat

	Public Function DisplayFormat() As String Implements IFormat.DisplayFormat
		Return Nothing
    End Function

    Public Function ToWebFormat() As ColumnFormatWeb Implements IFormat.ToWebFormat
		Return New ColumnFormatWeb()
    End Function

End Class
