Imports System.Globalization
Imports System.Runtime.CompilerServices

Namespace Core
    Public Module ExtensionesDeTipos
        ''' <summary>The number as SQL and type names write it, whatever the culture: 1234, not "1.234".</summary>
        <Extension>
        Public Function ToStringInvariant(ByVal i As Integer) As String
            Return i.ToString(CultureInfo.InvariantCulture)
        End Function

        <Extension>
        Public Function EmpiezaPor(ByVal s As String, ByVal prefijo As String) As Boolean
            Return s.StartsWith(prefijo, StringComparison.Ordinal)
        End Function
    End Module
End Namespace
