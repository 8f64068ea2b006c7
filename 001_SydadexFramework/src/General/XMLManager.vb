' Static XML and reflection helpers; the private constructor prevents instances.
Imports System.Xml
Imports System.Xml.Schema
Imports System.Xml.XPath
Imports System.Xml.Serialization

Namespace General
    Public NotInheritable Class XMLManager

        ''' <summary>
        ''' Appends a new element as the last child of n, which must not be the XmlDocument itself,
        ''' since its OwnerDocument is Nothing; an empty or Nothing value leaves the element empty.
        ''' CreaElement behaves the same.
        ''' </summary>
        Public Shared Function CreaElementoXML(n As XmlNode, name As String, value As String) As XmlElement
            Dim FieldElement As XmlElement = n.OwnerDocument.CreateElement(name)
            If value <> "" Then
                FieldElement.InnerText = value
            End If
            n.AppendChild(FieldElement)
            Return FieldElement
        End Function

        Public Shared Function ObtenerInnerText(xmldoc As System.Xml.XmlDocument, Name As String)
            ' Returns the first element with that tag name under the root, in document order.
            Dim n As System.Xml.XmlNode = xmldoc.DocumentElement.GetElementsByTagName(Name).Item(0)
            If n Is Nothing Then Return Nothing
            Return n.InnerText
        End Function

        Public Shared Function CreaElement(n As XmlNode, name As String, value As String) As XmlElement
            Dim FieldElement As XmlElement = n.OwnerDocument.CreateElement(name)
            If value <> "" Then
                FieldElement.InnerText = value
            End If
            n.AppendChild(FieldElement)
            Return FieldElement
        End Function


        Public Shared Function GetAttribute(t As Object, attType As Type) As Attribute
            ' Reads the runtime type of t, including inherited attributes.
            Dim customAtts As Array = t.GetType.GetCustomAttributes(attType, True)
            If customAtts.Length = 0 Then Return Nothing
            Return customAtts.GetValue(0)
        End Function
        Private Sub New()
        End Sub

    End Class


End Namespace
