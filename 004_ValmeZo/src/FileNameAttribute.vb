''' <summary>
''' Attribute carrying one name string, given at construction and writable afterwards.
''' </summary>
Public Class FileNameAttribute
    Inherits Attribute
    Public Property Name As String

    Public Sub New(ByVal name As String)
        Me.Name = name
    End Sub
End Class
