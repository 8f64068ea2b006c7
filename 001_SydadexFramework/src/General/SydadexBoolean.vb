' A yes/no result that carries a text. The constructor is private, so instances come only from Yes
' and No. ToString returns the text, so the value can be displayed directly.
Namespace General


    Public Class SydadexBoolean
        Inherits Object
        Dim Value As Boolean
        Dim Description As String
        Private Sub New(IsTrue As Boolean, texto As String)
            MyClass.Value = IsTrue
            MyClass.Description = texto
        End Sub
        Public ReadOnly Property IsTrue As Boolean
            Get
                Return MyClass.Value
            End Get
        End Property
        Public ReadOnly Property Texto As String
            Get
                Return MyClass.Description
            End Get
        End Property
        Public Overrides Function ToString() As String
            Return MyClass.Texto
        End Function
        Public Shared Function Yes(texto As String) As SydadexBoolean
            Return New SydadexBoolean(True, texto)
        End Function
        ''' <summary>
        ''' texto is untyped, so any object is accepted and converted to String when stored.
        ''' </summary>
        Public Shared Function No(texto) As SydadexBoolean
            Return New SydadexBoolean(False, texto)
        End Function
    End Class

End Namespace
