''' <summary>
''' Exposes a field's name, its data type as text and its nullability, all get-only.
''' </summary>
Public Interface IFieldInfo
    ReadOnly Property Name As String
    ReadOnly Property DataType As String
    ReadOnly Property IsNullable As Boolean
End Interface
