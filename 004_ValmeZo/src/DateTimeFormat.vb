' Holds a date/time format string that is returned as is for display and passed to the web form as
' a Date format.
Imports System.Collections.Generic
Imports Sydadex.Sql

<SDL("DATETIME FORMAT")> _
<Description(GetType(Language.Literals), "DateAndTime")> _
Public Class DateTimeFormat
	Implements IFormat

	''' <summary>
	''' Standard and custom .NET date patterns offered as choices. StringFormat itself is not
	''' checked against this list.
	''' </summary>
	Public Shared ReadOnly KnownDateTimeFormats As IEnumerable(Of String) = {
		"d", "D", "f", "F", "g", "G", "t", "T", "M", "d-MMM-yyyy", "d-MMM-yy", "MMMMM", "MMM", "yyyy", "yy", "%M", "%d", "MMMMM yyyy", "MMM yyyy"}

    Public Property StringFormat() As String

    Public Function DisplayFormat() As String Implements IFormat.DisplayFormat
		Return StringFormat
    End Function

    Public Function ToWebFormat() As ColumnFormatWeb Implements IFormat.ToWebFormat
		Return New ColumnFormatWeb() With {.ColumnFormatType = ColumnFormatType.Date, .DateFormat = StringFormat}
    End Function

End Class
