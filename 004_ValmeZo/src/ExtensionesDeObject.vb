Option Strict On
Imports System.Runtime.CompilerServices
Imports Sydadex.Sql

Public Module ExtensionesDeObject
    ''' <summary>
    ''' Devuelve un objeto diferente de nulo
    ''' </summary>
    <Extension>
    Public Function OrDefault(Of T)(value As Object, [Default] As T) As T
        If value Is Nothing Then
            Return [Default]
        Else
            Return CType(value, T)
        End If
    End Function

    ''' <summary>
    ''' Indica si un objeto es null
    ''' </summary>
    <Extension>
    Public Function IsNull(obj As Object) As Boolean
        Return obj Is Nothing
    End Function

    ''' <summary>
    ''' Devuelve el assembly en que esta el definición del parámetro obj
    ''' </summary>
    <Extension>
    Public Function Assembly(obj As Object) As System.Reflection.Assembly
        If obj Is Nothing Then Return Nothing
        Return System.Reflection.Assembly.GetAssembly(obj.GetType())
    End Function

    ''' <summary>
    ''' Compara dos variables o expresiones de tipo objeto para saber si son iguales
    ''' cuando no se dispone del tipo.
    ''' </summary>
    ''' <remarks>
    ''' Esta comparacion contempla el caso en que ambas variables implementen
    ''' un igualdad por estructura. En el caso de las clases se comparan las 
    ''' referencias de las variables, por lo que solo devolverá True si se trata de
    ''' la misma instancia
    ''' </remarks>
    <Extension>
    Public Function IsEqual(v1 As Object, v2 As Object) As Boolean
        If v1 Is Nothing And v2 Is Nothing Then
            Return True
        ElseIf v1 Is Nothing Or v2 Is Nothing Then
            Return False
        ElseIf v1.GetType.IsClass <> v2.GetType.IsClass Then
            Return False
        ElseIf v1.GetType.IsClass AndAlso TypeOf v1 IsNot String Then
            Return v1 Is v2
        Else
            Return v1.Equals(v2)
        End If
    End Function

    <Extension()>
    Public Function Formatear(obj As Object, pattern As String, type As Type) As String
        If obj Is Nothing Then Return Nothing
        If type = GetType(Date) AndAlso TypeOf obj Is String Then
            obj = Date.Parse(CStr(obj))
        End If
        Return String.Format(pattern, obj)
    End Function

    ''' <summary>
    ''' Devuelve el siguiente nombre disponible de la referencia dada,
    ''' </summary>
    ''' <typeparam name="T">Define la coleccion y el tipo de el objeto que contiene las referencias </typeparam>
    ''' <param name="collection">Define las elementos para buscar en su selector el listado de referencias</param>
    ''' <param name="selector">Define la selección dl valor referencial en las opciones seleccionadas </param>
    ''' <param name="referencia">Define el valor de la referencia para cacular la siguiente disponible</param>
    ''' <returns>Un valor string</returns>
    ''' <remarks>
    ''' - Si el valor de referencia no esta en la lista devuelve el valor dado,
    ''' - Si el valor de referencia esta en la lista devuelve una variación</remarks>
    <Extension>
    Public Function NextAvaliableName(Of T)(collection As IEnumerable(Of T), selector As Func(Of T, String), referencia As String) As String
        Return NextAvaliableName(collection, selector, referencia, referencia & " ({0})")
    End Function

    ''' <summary>
    ''' Devuelve el siguiente nombre disponible de la referencia dada,
    ''' </summary>
    ''' <typeparam name="T">Define la coleccion y el tipo de el objeto que contiene las referencias </typeparam>
    ''' <param name="collection">Define las elementos para buscar en su selector el listado de referencias</param>
    ''' <param name="selector">Define la selección dl valor referencial en las opciones seleccionadas </param>
    ''' <param name="referencia">Define el valor de la referencia para cacular la siguiente disponible</param>
    ''' <param name="pattern">Define el patrón a usar cuando existe otra referencia anterior con el mismo namre</param>
    ''' <returns>Un valor string</returns>
    ''' <remarks>
    ''' - Si el valor de referencia no esta en la lista devuelve el valor dado,
    ''' - Si el valor de referencia esta en la lista devuelve una variación</remarks>
    <Extension>
    Public Function NextAvaliableName(Of T)(collection As IEnumerable(Of T), selector As Func(Of T, String), referencia As String, pattern As String) As String
        Dim options = collection.Select(selector).ToList()
        If Not options.Contains(referencia) Then
            Return referencia
        Else
            Dim getName = Function(i As Integer) String.Format(pattern, i)
            Dim index = 1
            While options.Contains(getName(index))
                index += 1
            End While
            Return getName(index)
        End If
    End Function

#Region "Expresiones"
    <Extension>
    Public Function CreateExpression(obj As Object) As IExpression
        Dim v As String = Sydadex.Sql.ExtensionesDeObject.SydadexSerialize(obj)
        Return v.ToExpression
    End Function
#End Region

    ''' <summary>
    ''' Devuelve un enumerador que repite un mismo objeto las veces que se indica en el parámetro
    ''' </summary>
    <Extension()>
    Public Function Repeat(Of T)(obj As T, times As Integer) As IEnumerable(Of T)
        Return Enumerable.Repeat(Of T)(obj, times)
    End Function

    <Extension()>
    Public Function [In](Of T)(item As T, list As IEnumerable(Of T)) As Boolean
        Return list.Contains(item)
    End Function

    <Extension()>
    Public Function NotIn(Of T)(e As T, values As IEnumerable(Of T)) As Boolean
        Return Not [In](e, values)
    End Function

    <Extension()>
    Public Function GetOnce(Of T)(instance As T, action As Func(Of Object), <CallerMemberName()> Optional name As String = Nothing) As Object
        Return InstanceMemorizer(Of T).GetOnce(instance, action, name)
    End Function

    <Extension()>
    Public Function TryGetOnce(Of T)(instance As T, action As Func(Of Object), <CallerMemberName()> Optional name As String = Nothing) As Object
        Return InstanceMemorizer(Of T).TryGetOnce(instance, action, name)
    End Function

    ''' <summary>
    ''' Serializa un objeto en una cadena json
    ''' </summary>
    <Extension>
    Public Function JsonSerialize(Of T)(obj As T) As String
        Return JsonConverter.JsonSerialize(obj)
    End Function

    ''' <summary>
    ''' Devuelve una instancia del tipo donde sus propiedades hayan sido asignadas desde la cadena Json
    ''' </summary>
    ''' <remarks>
    ''' Sus propiedades son asignadas de acuerdo a los valores definidos en la cadema json y los tipos de datos en el destino
    ''' es decir el objeto es creado desde 0 y tomando como tipos los de las propiedades del tipo a crear.
    ''' </remarks>
    <Extension>
    Public Function JsonDeserialize(Of T)(json As String) As T
        Return CType(GetType(T).CreateFrom(JsonConverter.Deserialize(json)), T)
    End Function

    <Extension>
    Public Sub CopyPropertiesFrom(target As Object, source As Object)
        If target Is Nothing Then Return
        For Each prop In source.GetType.GetProperties()
            Dim propDest = target.GetType.GetProperties.FirstOrDefault(Function(p) p.Name = prop.Name AndAlso p.PropertyType Is prop.PropertyType)
            If propDest Is Nothing OrElse Not propDest.CanWrite Then
                Continue For
            End If
            Dim value = prop.Get(source)
            propDest.SetValue(target, value)
        Next
    End Sub

End Module
