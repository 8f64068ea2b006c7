' Evaluates an expression dictionary against an engine and serializes the result as indented JSON.
Imports ValmeZo
Imports Sydadex.Sql
Public Module ExtensionesDeExpressionDictionary

    <Runtime.CompilerServices.Extension>
    Public Function ToJson(edic As ExpressionDictionary, engine As EngineContext) As String
        Dim d As Object = edic.Evaluate(engine)
        Return Newtonsoft.Json.JsonConvert.SerializeObject(d, Newtonsoft.Json.Formatting.Indented)
    End Function


End Module
