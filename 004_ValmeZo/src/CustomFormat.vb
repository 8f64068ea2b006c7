' Holds a caller-supplied format string that DisplayFormat returns unchanged, while the web format
' stays empty.
Imports Sydadex.Sql

<SDL("CUSTOM FORMAT")> _
<Description(GetType(Language.Literals), "Custom")> _
Public Class CustomFormat
	Implements IFormat

	Public Property StringFormat As String

	Public Function DisplayFormat() As String Implements IFormat.DisplayFormat
		Return StringFormat
    End Function

    Public Function ToWebFormat() As ColumnFormatWeb Implements IFormat.ToWebFormat
		Return New ColumnFormatWeb()
    End Function


End Class
