Namespace Reflection
''' <summary>
''' Representación de los valores carácter del Enum para su uso en el Editor de Enumerates
''' </summary>
Public Class EnumItem

    Private enumObj As [Enum]

    Public Sub New(e As [Enum])
        enumObj = e
    End Sub

    Public Overrides Function ToString() As String
        ' The value must be a single defined member. Otherwise GetField finds no field and this
        ' line throws.
        Dim fields = enumObj.GetType().GetField(enumObj.ToString()).GetCustomAttributes(False)
        If fields.Length = 0 Then
            Return enumObj.ToString()
        Else
            ' The first attribute on the field must be AttEnumDescripcion, or the cast throws.
            Return CType(fields(0), AttEnumDescripcion).Descripcion
        End If
    End Function

    Public Function Valor() As [Enum]
        Return enumObj
    End Function

End Class
End Namespace
