' Holds the part of the profile JSON used here: the service name and the counts, whose "pending"
' entry is the queue length.
Imports System.Collections.Generic
Public Class BufferProfileInfo
    Public Property service As String
    Public Property counts As Dictionary (Of String, Integer)
	' counts
	'	pending
	Public ReadOnly Property Pending As Integer
		Get
            ' A missing "pending" key means an empty queue; counts itself must not be Nothing.
            If counts.ContainsKey ("pending") Then Return counts("pending") Else Return 0
		End Get
	End Property
End Class
