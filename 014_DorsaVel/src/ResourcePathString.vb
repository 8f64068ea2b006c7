''' <summary>
''' Holds a path with trailing whitespace trimmed and converts implicitly to and from String, so
''' either can be passed where the other is expected. Uri parses the path again on each read.
''' </summary>
Public Class ResourcePathString
    Private Path As String

    Sub New(path As String)
        Me.Path = path?.TrimEnd()
    End Sub

    Public Shared Widening Operator CType(ByVal p1 As ResourcePathString) As String
        Return p1.Path
    End Operator
    Public Shared Widening Operator CType(ByVal p1 As String) As ResourcePathString
        Return New ResourcePathString(p1)
    End Operator
    Public Overrides Function ToString() As String
        Return Path
    End Function

    Public ReadOnly Property Uri As Uri
        Get
            Return New Uri(Path)
        End Get
    End Property
End Class
