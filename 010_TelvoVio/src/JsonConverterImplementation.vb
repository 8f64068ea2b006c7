Imports System.Web.Script.Serialization
Imports ValmeZo
Imports Sydadex.Sql
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Class JsonConverterImplementation
    Implements IJsonConverter

    Public Function Convert(dt As DataTable) As String Implements IJsonConverter.Convert
        Return dt.ToJsonString
    End Function

    Public Function Convert(dic As IDictionary) As String Implements IJsonConverter.Convert
        Return JsonConvert.SerializeObject(dic, Formatting.Indented)
    End Function

    ''' <summary>
    ''' Newtonsoft leaves nested arrays and objects as JToken inside an Object-typed dictionary; the
    ''' loop swaps them for .NET values. For {"a":[1,"x"],"b":{"c":2}}, "a" becomes a List holding 1
    ''' (Int64) and "x", while "b" stays a JObject.
    ''' </summary>
    Public Function Convert(json As String) As StringDictionary(Of Object) Implements IJsonConverter.Convert
        Dim tmp = JsonConvert.DeserializeObject(Of StringDictionary(Of Object))(json)
        ' Keys are copied with ToList so updating entries does not disturb the enumeration.
        For Each key In tmp.Keys.ToList
            Dim value = tmp(key)
            If TypeOf value Is JToken Then
                tmp.AddOrUpdate(key, ToNetType(DirectCast(value, JToken)))
            End If
        Next
        Return tmp
    End Function

    Public Function SerializeObject(obj As Object) As String Implements IJsonConverter.Serialize
        Return JsonConvert.SerializeObject(obj, Formatting.Indented)
    End Function


    ''' <summary>
    ''' An object comes back as Convert gives it (a dictionary); arrays and values as ToNetType.
    ''' </summary>
    Public Function Deserialize(json As String) As Object Implements IJsonConverter.Deserialize
        ' The text is parsed once to learn the root type; an object root is then parsed again by
        ' Convert. "[1,2]" yields a List(Of Object), and "5" yields the Int64 5.
        Dim token = JToken.Parse(json)
        Return If(token.Type = JTokenType.Object, Convert(json), ToNetType(token))
    End Function

    ''' <summary>
    ''' Scalars unwrap to their CLR value, arrays become Lists converted element by element, and
    ''' anything else, such as a nested object, is returned as the JToken itself.
    ''' </summary>
    Private Function ToNetType(token As JToken) As Object
        If token.Is(Of JValue) Then
            Return DirectCast(token, JValue).Value
        ElseIf token.Is(Of JArray) Then
            Return (From x As JToken In token Select ToNetType(x)).ToList
        Else
            Return token
        End If
    End Function
End Class
