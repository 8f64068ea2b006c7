Imports System.Runtime.CompilerServices
Imports Microsoft.Office.Core
Imports Sydadex.Sql

Public Module ExtensionesDeCustomXmlNode

    ''' <summary>
    ''' The text of the node's attribute, or Nothing when it has none of that name.
    ''' </summary>
    <Extension>
    Public Function GetAttribute(node As CustomXMLNode, name As String) As Object
        For Each attribute As CustomXMLNode In node.Attributes
            If attribute.BaseName = name Then Return attribute.NodeValue
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The attribute's value, written by SydadexSerialize, read back as T; defaultValue when the
    ''' node has no such attribute.
    ''' </summary>
    <Extension>
    Public Function DeserializeAttribute(Of T)(node As CustomXMLNode, name As String, defaultValue As T) As T
        Dim text = CStr(node.GetAttribute(name))
        If text Is Nothing Then Return defaultValue
        Return text.SydadexDeserialize(Of T)()
    End Function

End Module
