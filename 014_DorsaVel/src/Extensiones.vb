Imports System.Runtime.CompilerServices

Public Module ExtensionesDeCopyTypes

    ''' <summary>A full copy carries the image too.</summary>
    <Extension>
    Public Function IncludeImage(copyType As CopyTypes) As Boolean
        Return copyType = CopyTypes.All OrElse copyType = CopyTypes.Image
    End Function

End Module

Public Module ExtensionesDeVisualChildren

    ''' <summary>The element's children in the visual tree, and theirs too when recursive.</summary>
    <Extension>
    Public Function VisualChildren(element As DependencyObject, recursive As Boolean) As IEnumerable(Of DependencyObject)
        Dim children = Enumerable.Range(0, VisualTreeHelper.GetChildrenCount(element)).Select(Function(i) VisualTreeHelper.GetChild(element, i)).ToList
        Return If(recursive, children.SelectMany(Function(c) {c}.Concat(c.VisualChildren(True))).ToList, children)
    End Function

End Module

Public Module ExtensionesDeSelf

    ''' <summary>The object itself, as a With block names it.</summary>
    <Extension>
    Public Function Self(Of T)(obj As T) As T
        Return obj
    End Function

End Module
