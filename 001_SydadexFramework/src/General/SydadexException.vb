' Framework exceptions: an ArgumentNullException subtype that passes the argument name through,
' and a general exception with a message, an optional inner exception, and an ExcepcionCritica
' flag that its constructors leave False.
Namespace General
    Public Class SydadexArgumentoNulo
        Inherits ArgumentNullException


        Public Sub New(nombreArgumento As String)
            MyBase.New(nombreArgumento)

        End Sub

        Public Sub New()
            MyBase.New()
        End Sub

    End Class

    Public Class SydadexException
        Inherits System.Exception

        Public Property ExcepcionCritica As Boolean

        Public Sub New(message As String)
            MyBase.New(message)
        End Sub

        Public Sub New(message As String, ex As System.Exception)
            MyBase.New(message, ex)
        End Sub

    End Class


End Namespace
