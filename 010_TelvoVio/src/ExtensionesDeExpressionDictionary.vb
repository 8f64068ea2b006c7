' Evaluates an expression dictionary against an engine context and serializes the result to
' indented JSON with Newtonsoft.Json.
Imports Newtonsoft.Json
Imports ValmeZo
Imports Sydadex.Sql

Public Module ExtensionesDeExpressionDictionary

    <System.Runtime.CompilerServices.Extension>
    Public Function ToJson(edic As ExpressionDictionary, engine As EngineContext) As String
        Return JsonConvert.SerializeObject(edic.Evaluate(engine), Formatting.Indented)
    End Function

End Module
