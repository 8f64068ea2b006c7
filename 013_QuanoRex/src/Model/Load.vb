Imports Office = Microsoft.Office.Core

Namespace Model
''' <summary>
''' A load of the workbook configuration. The configuration keeps each one as it was read, and
''' writes it back the same way.
''' </summary>
Public Class Load

    Private ReadOnly Element As XElement

    Public Sub New(node As Office.CustomXMLNode)
        Element = XElement.Parse(node.XML)
    End Sub

    Public Function ToXml() As XElement
        Return New XElement(Element)
    End Function

End Class
End Namespace
