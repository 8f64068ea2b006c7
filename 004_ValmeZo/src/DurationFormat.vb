' Fixed duration format of days, hours, minutes and seconds, with an empty web format.
Imports Sydadex.Sql

<SDL("DURATION FORMAT")> _
<Description(GetType(Language.Literals), "Duration")> _
Public Class DurationFormat
	Implements IFormat

	''' <summary>
	''' The separators are quoted because custom TimeSpan formats need literals escaped, so 1 day
	''' 2:03:04 shows as 1.02:03:04.
	''' </summary>
	Public Const StringFormat As String = "d'.'hh':'mm':'ss"

	Public Function DisplayFormat() As String Implements IFormat.DisplayFormat
		Return StringFormat
    End Function

    Public Function ToWebFormat() As ColumnFormatWeb Implements IFormat.ToWebFormat
		Return New ColumnFormatWeb()
    End Function

End Class
