' Reports whether a value is a string, date, boolean, integer or double, or a sequence whose first
' non-null item passes the same test, checked recursively.
Imports Sydadex.Sql
Public Module ExtensionesDeObject
    <Runtime.CompilerServices.Extension>
    Public Function IsGenericType(value As Object) As Boolean
        Return TypeOf (value) Is String _
            Or TypeOf (value) Is DateTime _
            Or TypeOf (value) Is Date _
            Or TypeOf (value) Is Boolean _
            Or TypeOf (value) Is Integer _
            Or TypeOf (value) Is Double _
            Or (TypeOf (value) Is IEnumerable AndAlso IsGenericType(DirectCast(value, IEnumerable).FirstNotNull))
    End Function
End Module
