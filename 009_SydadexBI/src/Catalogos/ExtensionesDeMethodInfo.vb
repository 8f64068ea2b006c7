Imports System.Runtime.CompilerServices

Namespace Catalogos
    Public Module ExtensionesDeMethodInfo
        ''' <summary>The method's name with its type's, e.g. "MiLibreria.Utilidades.Recalcular": how a Complemento names it.</summary>
        <Extension>
        Public Function FullName(ByVal mi As System.Reflection.MethodInfo) As String
            Return mi.DeclaringType.FullName & "." & mi.Name
        End Function
    End Module
End Namespace
