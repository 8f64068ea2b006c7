''' <summary>
''' Attribute holding optional image identifiers in 16, 24 and 32 sizes. Each constructor sets one
''' size, or 16 together with 24 or 32, and leaves the rest Nothing, so readers must check HasValue.
''' </summary>
Public Class ImageAttribute
    Inherits Attribute
    Public ReadOnly Property Image16 As Images16?
    Public ReadOnly Property Image24 As Images24?
    Public ReadOnly Property Image32 As Images32?

    Public Sub New(ByVal img As Images16)
        _Image16 = img
    End Sub

    Public Sub New(ByVal img As Images24)
        _Image24 = img
    End Sub

    Public Sub New(ByVal img As Images32)
        _Image32 = img
    End Sub

    Public Sub New(ByVal img16 As Images16, ByVal img24 As Images24)
        _Image16 = img16
        _Image24 = img24
    End Sub

    Public Sub New(ByVal img16 As Images16, ByVal img32 As Images32)
        _Image16 = img16
        _Image32 = img32
    End Sub
End Class
