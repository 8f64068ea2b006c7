' Records startup statistics for one application version, and IsCurrent compares that version with
' the running entry assembly's version.
Imports Sydadex.Sql

<SDL("HISTORIC VERSION", SerializationModes.Preserve)> _
Public Class HistoricVersion

	Public Property Version As Version
	Public Property FirstStartupDate As DateTime
    Public Property LastStartupDate As Date
    Public Property StartupsCount As Integer

    Public Function IsCurrent() As Boolean
		Return Version.IsEqualVersion(EntryAssembly.CurrentVersion)
	End Function

End Class
