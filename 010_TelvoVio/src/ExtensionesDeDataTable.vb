' Serializes a DataTable to indented JSON text with Newtonsoft.Json.
Imports System.Runtime.CompilerServices
Imports Newtonsoft.Json

Public Module ExtensionesDeDataTable

    <Extension>
    Public Function ToJsonString(dt As DataTable) As String

        Return JsonConvert.SerializeObject(dt, Formatting.Indented)

    End Function

End Module
