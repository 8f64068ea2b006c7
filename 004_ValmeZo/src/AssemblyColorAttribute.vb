' Assembly-level attribute that holds one NamedColor, built either from a color name or from r, g,
' b components, and fixed once constructed.
#Region "Imports directives"

Imports System.Reflection

#End Region

<AttributeUsage(AttributeTargets.Assembly)>
Public Class AssemblyColorAttribute
    Inherits Attribute
    Public ReadOnly Color As NamedColor
    Public Sub New(ByVal name As String)
        Me.Color = New NamedColor With {.Name = name}
    End Sub
    Public Sub New(ByVal r As Integer, ByVal g As Integer, ByVal b As Integer)
        Me.Color = New NamedColor(r, g, b)
    End Sub
End Class
