' Converts a Json.NET token tree into an XML document under a root element, so that inferDataSet
' can turn it into a DataSet. Arrays become repeated elements named after their property, or
' MyTable for a top-level array, and inference reads them as table rows. AddChildren recurses
' through the tree: properties become elements, scalar values become text, and containers walk
' their children.
Imports System.Xml.Linq
Imports ValmeZo
Imports Sydadex.Sql
Imports Newtonsoft.Json.Linq

Public Module ExtensionesDeJson

    <System.Runtime.CompilerServices.Extension>
    Public Function InferDataset(json As JToken) As DataSet
        Return ToXML(json).inferDataSet
    End Function

    <System.Runtime.CompilerServices.Extension>
    Public Function ToXML(json As JToken) As XDocument

        Dim xml_Document As New XDocument
        Dim root As XElement = xml_Document.AddElement("root")

        If TypeOf json Is JArray Then
            AddTable(root, "MyTable", CType(json, JArray))
        Else
            AddChildren(root, json)
        End If

        Return xml_Document

    End Function

    Private Sub AddChildren(xnode As XContainer, token As JToken)

        If TypeOf token Is JProperty Then

            Dim jp As JProperty = CType(token, JProperty)

            ' An array property is not wrapped in its own element, so its items sit directly in
            ' the parent as rows.
            If TypeOf jp.Value Is JArray Then
                AddTable(xnode, jp.Name, CType(jp.Value, JArray))
            Else
                AddChildren(xnode.AddElement(jp.Name), jp.Value)
            End If

        ElseIf Not token.HasValues Then

            If TypeOf token Is JValue Then
                Dim o = CType(token, JValue).Value

                Dim s_value As String

                ' Numeric values go through CDbl and ToNeutralFormat. Other values are stringified
                ' with invalid XML characters removed, and a null value adds Nothing, which leaves
                ' the element empty.
                If o?.GetType.IsNumericType Then
                    s_value = CDbl(o).ToNeutralFormat
                Else
                    s_value = o?.ToString.CleanInvalidXmlChars
                End If

                xnode.Add(s_value)

            ElseIf TypeOf token Is JObject Then

                ' An empty object such as {} leaves its element empty.
                If CType(token, JObject).Count Then Throw New NotImplementedException

            Else
                Throw New NotImplementedException
            End If

        Else

            For Each child In token.Children
                AddChildren(xnode, child)
            Next

        End If
    End Sub

    Private Sub AddTable(xnode As XContainer, tableName As String, token As JArray)
        ' Each array item gets its own element named tableName, so {"a":[1,2]} gives two a
        ' elements, one per row.
        For Each child In token.Children
            AddChildren(xnode.AddElement(tableName), child)
        Next
    End Sub

End Module
