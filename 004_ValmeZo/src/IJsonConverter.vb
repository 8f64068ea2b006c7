' Converts between JSON text and tables, dictionaries and objects. Convert is overloaded by
' argument type, and its string overload returns a dictionary.
Imports Sydadex.Sql

Public Interface IJsonConverter
    Function Convert(dt As DataTable) As String
    Function Convert(dic As IDictionary) As String
    Function Convert(json As String) As StringDictionary(Of Object)
    Function Serialize(obj As Object) As String
    Function Deserialize(json As String) As Object
End Interface
