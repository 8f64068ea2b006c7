' Marks an enum field with a display text that EnumItem.ToString shows instead of the field name.
Namespace Reflection
<AttributeUsage(AttributeTargets.Field)> _
Public NotInheritable Class AttEnumDescripcion
    Inherits Attribute

    Public Property Descripcion As String

    Public Sub New(Desc As String)
        Descripcion = Desc
    End Sub

End Class
End Namespace
