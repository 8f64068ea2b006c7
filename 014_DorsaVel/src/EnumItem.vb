''' <summary>
''' One value of an enum as a list shows it: its text (Display), its value and its 16 image.
''' </summary>
Public Class EnumItem(Of T)
    Public ReadOnly Property Value As T
    Public ReadOnly Property Display As String

    Public Sub New(value As T, description As String)
        Me.Value = value
        Me.Display = description
    End Sub

    Public ReadOnly Property Image16 As ImageSource
        Get
            Return CType(CObj(Value), [Enum]).Image16
        End Get
    End Property

    ''' <summary>Every value of T, shown by its Description.</summary>
    Public Shared Function GetValues() As List(Of EnumItem(Of T))
        Return [Enum].GetValues(GetType(T)).Cast(Of T).Select(Function(v) New EnumItem(Of T)(v, Sydadex.Sql.ExtensionesDeEnum.DescriptionAttribute(CType(CObj(v), [Enum])))).ToList
    End Function

    Public Overrides Function ToString() As String
        Return Display
    End Function
End Class
