Imports System.Runtime.CompilerServices

Partial Public Module ExtensionesDeAssembly
    ''' <summary>
    ''' Whether the assembly says which Sydadex product it is.
    ''' </summary>
    <Extension>
    Public Function IsSydadexAware(assembly As System.Reflection.Assembly) As Boolean
        Return assembly.IsDefined(GetType(AssemblySydadexProductAttribute), False)
    End Function
End Module
