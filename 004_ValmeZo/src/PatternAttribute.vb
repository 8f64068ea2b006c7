''' <summary>
''' Attribute carrying one pattern string, given at construction and writable afterwards.
''' </summary>
Public Class PatternAttribute
    Inherits Attribute
    Public Property Pattern As String

    Public Sub New(ByVal pattern As String)
        Me.Pattern = pattern
    End Sub
End Class
