''' <summary>
''' Attribute holding one arbitrary object value, set in the constructor and read-only after.
''' </summary>
Public Class MarkAttributeAttribute
    Inherits Attribute
    Public ReadOnly Mark As Object
    Public Sub New(ByVal mark As Object)
        Me.Mark = mark
    End Sub
End Class
