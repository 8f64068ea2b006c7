''' <summary>
''' Assembly-level attribute holding a NamedColor, built from a name or from r, g, b values, fixed
''' once constructed.
''' </summary>
<AttributeUsage(AttributeTargets.Assembly)>
Public Class ThemeColorAttribute
    Inherits Attribute
    Public ReadOnly Color As NamedColor
    Public Sub New(ByVal name As String)
        Me.Color = New NamedColor With {.Name = name}
    End Sub
    Public Sub New(ByVal r As Integer, ByVal g As Integer, ByVal b As Integer)
        Me.Color = New NamedColor(r, g, b)
    End Sub
End Class
