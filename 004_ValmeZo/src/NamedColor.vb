' Represents a color by its name string, either a color name or a hex code. Equality treats all
' the white spellings as one color and all the transparent spellings as another; any other names
' must match exactly. NamedColors exposes shared White and Transparent instances and cannot be
' instantiated.
Imports Sydadex.Sql

<SDL("COLOR")>
Public Class NamedColor
    Public Property Name As String

    Public Sub New()
    End Sub

    Public Sub New(name As String)
        Me.Name = name
    End Sub

    Public Sub New(r As Integer, g As Integer, b As Integer)
        ' Alpha is fixed at FF and placed before r, g and b. CByte throws OverflowException for
        ' any component outside 0 to 255.
        Dim bytes() As Byte = {&HFF, CByte(r), CByte(g), CByte(b)}
        Me.Name = "#" & bytes.ToHexString.ToUpper
    End Sub

    Public Function IsWhite() As Boolean
        ' Name must not be Nothing here, since ToUpperInvariant is called on it. The four-byte
        ' form from the r, g, b constructor with 255, 255, 255 counts as white.
        Return New String() {"#FFF", "#FFFFFF", "#FFFFFFFF", "WHITE"}.Contains(Me.Name.ToUpperInvariant)
    End Function

    Public Function IsTransparent() As Boolean
        Return New String() {"#00FFFFFF", "TRANSPARENT"}.Contains(Me.Name.ToUpperInvariant)
    End Function

    Public Overrides Function Equals(obj As Object) As Boolean
        If TypeOf obj Is NamedColor Then
            Dim other As NamedColor = CType(obj, NamedColor)
            ' Two different white spellings, such as "White" and "#FFF", compare equal through the
            ' first test.
            Return (Me.IsWhite AndAlso other.IsWhite) OrElse
                (Me.IsTransparent AndAlso other.IsTransparent) OrElse
                (Me.Name = other.Name)
        Else
            Return False
        End If
    End Function
End Class

Public Class NamedColors
    Private Shared _White As New NamedColor("White")
    Private Shared _Transparent As New NamedColor("#00FFFFFF")

    Public Shared ReadOnly Property White As NamedColor
        Get
            Return _White
        End Get
    End Property

    Public Shared ReadOnly Property Transparent As NamedColor
        Get
            Return _Transparent
        End Get
    End Property

    Private Sub New()
    End Sub
End Class
