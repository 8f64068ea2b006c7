' Formats System.Version values for display and compares them. Equality is judged by
' DisplayString, so trailing zero components are ignored, and the greater/older checks use
' CompareTo but also require the versions not to be equal.
Imports System.Runtime.CompilerServices
Imports Sydadex.Sql

''' <summary>
''' Funciones de ayuda para visualización, comparación... de versiones.
''' </summary>
Public Module ExtensionesDeVersion

    <Extension>
    Function DisplayString(version As Version) As String
        Return If(version Is Nothing, "?",
                If(version.Revision > 0, version.ToString(4),
                If(version.Build > 0, version.ToString(3),
                version.ToString(2)
            )))
    End Function

    ''' <summary>
    ''' Asegura una representación de 3 niveles.
    ''' 1.x -> 1.x.0
    ''' 3.0.2 -> 3.0.2
    ''' </summary>
    <Extension>
    Function Version3(version As Version) As String
        Return version.ToString.Split(".").Concat({"0", "0"}).Take(3).ToList.Join(".")
    End Function

    <Extension>
    Function IsDevelopment(version As Version) As Boolean
        Return version.Major = 0
    End Function

    <Extension>
    Function IsGreaterThan(v1 As Version, v2 As Version) As Boolean
        ' CompareTo ranks 1.2.0 above 1.2 because an undefined Build is -1, but IsEqualVersion
        ' treats them as the same, so this returns False.
        Return v1.CompareTo(v2) > 0 AndAlso Not v1.IsEqualVersion(v2)
    End Function

    <Extension>
    Function IsOlderThan(v1 As Version, v2 As Version) As Boolean
        Return v1.CompareTo(v2) < 0 AndAlso Not v1.IsEqualVersion(v2)
    End Function

    <Extension>
    Function IsEqualVersion(v1 As Version, v2 As Version) As Boolean
        ' Two Nothing values are equal, while a single Nothing is never equal.
        Return If(v1 Is Nothing And v2 Is Nothing,
                  True,
                  If(v1 Is Nothing Or v2 Is Nothing,
                     False,
                     v1.DisplayString = v2.DisplayString)
                  )
    End Function

    <Extension>
    Function IsNotEqualVersion(v1 As Version, v2 As Version) As Boolean
        Return Not v1.IsEqualVersion(v2)
    End Function

End Module
