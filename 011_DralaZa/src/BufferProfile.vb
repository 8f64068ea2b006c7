' Holds one profile's configuration plus API data filled in at run time and excluded from
' serialization.
Imports System.Collections.Generic
Imports Sydadex.Sql
<SDL ("BUFFER PROFILE")>
Public Class BufferProfile
	Public Property Description As String
	Public Property Id As String
	Public Property TableNames As IEnumerable(Of String)
	<NoSerialize> _
	Public Property Info As BufferProfileInfo
	<NoSerialize> _
	Public ReadOnly Property IsLinkedIn As Boolean
		Get
			' Only an exact lowercase "linkedin" service counts.
			Return Info?.service IsNot Nothing AndAlso Info.service = "linkedin"
		End Get
	End Property
	Public Property QueueSize As Integer = 20
	<NoSerialize> _
	Public ReadOnly Property UpdatesQueued As Integer
		Get
			Dim n = Info?.Pending
			' Info must be loaded first; otherwise n has no value and reading Value throws.
			Return n.Value
		End Get
	End Property
End Class
