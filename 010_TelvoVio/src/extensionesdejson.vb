' Turns a JSON token into an XML document under a root element and infers a DataSet from that XML.
' A top-level array becomes repeated MyTable elements, each filled by AddChildren, while any other
' token is added directly under root.
Imports Newtonsoft.Json.Linq
Imports System.Data
Imports System.Xml.Linq
Imports ValmeZo
Imports Newtonsoft.Json

Partial Public Module ExtensionesDeJson
    <Runtime.CompilerServices.Extension>
    Public Function InferDataset(json As JToken) As DataSet
        Return ToXML(json).InferDataset
    End Function
    <Runtime.CompilerServices.Extension>
    Public Function ToXML(json As JToken) As XDocument
        Dim doc As New XDocument
        Dim root As XElement = doc.AddElement("root")
        If TypeOf json Is JArray Then
            AddTable(root, "MyTable", json)
        Else
            AddChildren(root, json)
        End If
        Return doc
    End Function

    Private Sub AddTable(xnode As XContainer, tableName As String, token As JArray)
        For Each jsub As JToken In token.Children
            AddChildren(xnode.AddElement(tableName), jsub)
        Next
    End Sub
End Module
