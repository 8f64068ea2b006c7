Imports System.Runtime.CompilerServices

''' <summary>
''' The '|' separated patterns of a kind of file, as its ExtensionDescription gives them ("*.rep"),
''' or "*." and the member's name.
''' </summary>
Public Module ExtensionesDeFileExtensionsPatterns

    <Extension>
    Public Function Patterns(extension As FileExtensions) As String
        Dim field = GetType(FileExtensions).GetField(extension.ToString)
        Dim description = TryCast(Attribute.GetCustomAttribute(field, GetType(ExtensionDescriptionAttribute)), ExtensionDescriptionAttribute)
        Return If(description?.Pattern, "*." & extension.ToString)
    End Function

End Module
