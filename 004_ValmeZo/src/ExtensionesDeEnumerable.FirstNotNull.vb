Imports System.Runtime.CompilerServices

Partial Public Module ExtensionesDeEnumerable
    ''' <summary>
    ''' The first of the values that is not Nothing.
    ''' </summary>
    Public Function FirstNotNull(Of TSource)(ParamArray values As TSource()) As TSource
        Return FirstNotNull(Of TSource)(DirectCast(values, IEnumerable(Of TSource)))
    End Function
End Module
