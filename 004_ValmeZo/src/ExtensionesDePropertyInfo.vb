' Decides whether a property can take part in Sydadex serialization, and exposes the property
' type's creator classes and a plain value getter.
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports Sydadex.Sql

Public Module ExtensionesDePropertyInfo
    <Extension>
    Public Function MaybeSerializable(prop As PropertyInfo) As Boolean
        Dim propType = prop.PropertyType
        ' Only readable, non-indexed properties qualify, and properties marked NoSerialize are
        ' excluded.
        If (prop.GetGetMethod() Is Nothing OrElse prop.GetIndexParameters().Count <> 0) Then
            Return False
        End If

        If prop.HasAttribute(Of NoSerialize) Then
            Return False
        End If

        If propType.IsSydadexSerializable Then
            Return True
        End If
        ' An interface or abstract property type qualifies if any of its known concrete types is
        ' serializable.
        If propType.IsInterface Or propType.IsAbstract Then
            Return propType.ConcreteTypes.Any(Function(t) t.IsSydadexSerializable)
        End If
        Return False
    End Function
    <Extension>
    Public Function CreatorClasses(prop As PropertyInfo) As IEnumerable(Of Type)
        Return prop.PropertyType.CreatorClasses
    End Function
    <Extension>
    Public Function GetUnderlyingItem(prop As PropertyInfo, instance As Object) As Object
        Return prop.GetValue(instance)
    End Function

End Module
