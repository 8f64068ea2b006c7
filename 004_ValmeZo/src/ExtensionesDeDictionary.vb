Imports System.Runtime.CompilerServices
Imports Sydadex.Sql

Public Module ExtensionesDeDictionary

    ''' <summary>
    ''' Setea o añade un valor en un Diccionario
    ''' </summary>
    ''' <param name="dic">Diccionario</param>
    ''' <param name="key">clave</param>
    ''' <param name="value">Valor, si es nulo solo se remueve de la lista</param>
    <Extension()>
    Public Sub [Set](ByVal dic As Dictionary, ByVal key As String, ByVal value As Object)
        ' Removing first lets Add work whether or not the key already exists.
        If dic.ContainsKey(key) Then dic.Remove(key)
        If Not value Is Nothing Then
            dic.Add(key, value)
        End If
    End Sub
    <Extension>
    Private Function [Get](dic As Dictionary, key As String) As Object
        ' A missing dictionary, key or entry gives Nothing instead of throwing.
        If dic Is Nothing OrElse key Is Nothing OrElse Not dic.ContainsKey(key) Then Return Nothing
        Return dic(key)
    End Function
    <Extension>
    Private Function [Get](dic As ExpressionDictionary, key As String) As Object
        If dic Is Nothing OrElse key Is Nothing OrElse Not dic.ContainsKey(key) Then Return Nothing
        Return dic(key)
    End Function
    ''' <summary>
    ''' Retorna el valor de la key
    ''' </summary>
    ''' <typeparam name="T">Tipo esperado del valor</typeparam>
    ''' <param name="dic">Diccionario a buscar la key</param>
    ''' <param name="key">Key a buscar</param>
    ''' <param name="predeterminado">Valor predeterminado de retorno. Si es nulo se usa instancia vacia de tipo T</param>
    ''' <returns>Retorna el valor del diccionario casteado a tipo T</returns>
    <Extension()>
    Public Function [Get](Of T)(dic As Dictionary, key As String, Optional predeterminado As T = Nothing) As T
        Dim v = dic.Get(key)
        If v Is Nothing Then Return predeterminado
        ' A value that is already of type T is returned without conversion.
        If GetType(T).IsAssignableFrom(v.GetType) Then Return v
        ' If the conversion fails, the default is used instead.
        v = [Try](Function() GetType(T).CreateFrom(v, Nothing), CObj(predeterminado))
        ' Writes the converted value, or a non-null default, back into the dictionary so later
        ' reads skip the conversion.
        If (Not v Is Nothing) Then dic(key) = v
        Return v
    End Function

    <Extension()>
    Public Function ItemOrNothing(Of T)(dic As StringDictionary(Of T), key As String) As T
        Return If(dic.ContainsKey(key), dic(key), Nothing)
    End Function

    <Extension()>
    Public Function GetIfExists(Of TKey, TValue)(dic As IDictionary(Of TKey, TValue), key As TKey, defaultValue As TValue) As TValue
        ' Returns the given default instead of throwing for a missing key.
        Return If(dic.ContainsKey(key), dic(key), defaultValue)
    End Function

    <Extension()>
    Public Function ToJson(dic As IDictionary) As String
        Return JsonConverter.Convert(dic)
    End Function

    <Extension()>
    Public Iterator Function IteratorValues(Of T)(dic As IDictionary) As IEnumerable(Of T)
        For Each item In dic.Values
            ' Each value is converted to T as it is yielded, so an unconvertible value fails only
            ' when enumeration reaches it.
            Yield item
        Next
    End Function

End Module
