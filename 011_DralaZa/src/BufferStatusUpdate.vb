' One message row read from Excel; Publish defaults to True.
Imports System

Public Class BufferStatusUpdate
	Public Property ID As String
	Public Property Publish As Boolean = True
	Public Property [Text] As String
	Public Property Link As Uri
	Public Property Photo As Uri
End Class
