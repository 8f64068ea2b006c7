' Serializable pair of OAuth client credentials for Google authentication.
Imports Sydadex.Sql

<SDL("GOOGLE AUTH KEYS")> _
Public Class GoogleAuthKeys

	Public Property ClientId As String
	Public Property ClientSecret As String

End Class
