Imports System.Runtime.CompilerServices
Imports Sydadex.Sql

Public Module ExtensionesDeDictionary

    ''' <summary>
    ''' Pensando en que parámetros del proceso pueden venir vacíos, que el dictionary puede venir tambien vacío, que el parametro no es requerido,
    ''' etc.
    ''' </summary>
    <Extension>
    Public Function GetValueIfExists(dic As Dictionary, propertyName As String) As Object
        ' Returns Nothing for a null dictionary or a missing key, so a missing key looks the same
        ' as a stored Nothing.
        If dic IsNot Nothing AndAlso dic.ContainsKey(propertyName) Then
            Return dic(propertyName)
        Else
            Return Nothing
        End If
    End Function

End Module
