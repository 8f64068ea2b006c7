' Serializes a DataTable to indented JSON through Newtonsoft.Json.
Imports Newtonsoft.Json
Public Module ExtensionesDeDataTable


    <Kit.NotForDevelopers>
    <Runtime.CompilerServices.Extension>
    Public Function ToJsonString(dt As DataTable) As String
        Return JsonConvert.SerializeObject(dt, Formatting.Indented)
    End Function

End Module
