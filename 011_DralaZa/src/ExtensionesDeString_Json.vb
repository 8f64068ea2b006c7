Imports Newtonsoft.Json.Linq

Partial Public Module ExtensionesDeString

    ''' <summary> Devuelve el string en formato json </summary>
    <System.Runtime.CompilerServices.Extension> Public Function ToJson(json As String) As JToken
        ' The untyped result is cast to JToken.
        Return Newtonsoft.Json.JsonConvert.DeserializeObject(json)
    End Function

End Module
