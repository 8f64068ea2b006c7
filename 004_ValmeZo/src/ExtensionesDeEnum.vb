Option Explicit On
Option Infer On
Option Strict On
Imports System.Runtime.CompilerServices

Public Module ExtensionesDeEnum

  <Extension>
  Public Function GetEnumAttributeOnce(Of T As Attribute)(obj As [Enum]) As T
    ' The lookup goes through GetOnce under this name and the attribute type; a Nothing result casts to Nothing.
    Return CType(ExtensionesDeObject.GetOnce(obj, Function() Sydadex.Sql.ExtensionesDeEnum.GetEnumAttribute(Of T)(obj), "GetEnumAttributeOnce:" & GetType(T).AssemblyQualifiedName), T)
  End Function

End Module
