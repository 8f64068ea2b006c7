' Records which user made which request, and when, as a serializable entry.
Option Explicit On
Option Strict On
Imports Sydadex.Sql
<SDL("UserLog")>
Public Class UserLog

        Public Property UserName() As String
        Public Property LogDate() As Date
        Public Property Request() As String

        Public Sub New()

        End Sub

        Sub New(ByVal userName As String, ByVal request As String)
            ' Only this constructor stamps LogDate; the parameterless one leaves it at the default
            ' Date.
            Me.LogDate = Now
            Me.UserName = userName
            Me.Request = request
        End Sub
    End Class
