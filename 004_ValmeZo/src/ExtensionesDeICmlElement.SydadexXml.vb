Partial Public Module ExtensionesDeICmlElement
    ''' <summary>The element as the XML that ToSydadexXml reads back: its attributes in Sydadex SQL, its items as child elements.</summary>
    <System.Runtime.CompilerServices.Extension>
    Public Function SydadexXml(element As ICmlElement) As String
        Return ToXElement(element).ToString
    End Function

    Private Function ToXElement(element As ICmlElement) As XElement
        Return New XElement(element.Name,
                            element.Attributes.EmptyIfNull.Select(Function(a) New XAttribute(a.Key, a.Value.SydadexSql)),
                            element.Items.EmptyIfNull.Select(AddressOf ToXElement))
    End Function
End Module
