' Adds a display-label lookup for reflected properties.
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports Sydadex.Sql

Public Module ExtensionesDePropertyInfo

    <Extension()>
    Public Function Description(prop As PropertyInfo) As String
        ' When the attribute is absent, the null-conditional yields Nothing, so an absent or empty
        ' description falls back to the property's own name.
        Dim desc As String = prop.GetCustomAttribute(Of DescriptionAttribute)()?.Description
        If desc.IsNullOrEmpty Then
            Return prop.Name
        Else
            Return desc
        End If
    End Function

End Module
