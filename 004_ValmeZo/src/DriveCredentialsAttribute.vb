''' <summary>
''' Attribute carrying one Type value, given at construction and still writable afterwards.
''' </summary>
Public Class DriveCredentialsAttribute
    Inherits Attribute
    Public Property Type As Type
    Public Sub New(ByVal t As Type)
        Me.Type = t
    End Sub

End Class
