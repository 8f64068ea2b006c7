Imports Sydadex.Sql

Partial Public Module ExtensionesDeExpression
    ''' <summary>
    ''' True when every variable (@NAME) the expression uses is one of the parameters that its
    ''' owner defines.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension>
    Public Function CheckExpressionParameters(expression As IExpression, dependent As IParameterDependent, catalog As ICommonCatalog) As Boolean
        Dim defined = dependent.Parameters.EmptyIfNull.Select(Function(p) p.ParamKey).ToList
        Return expression.SqlVariables.All(Function(v) defined.Contains(v.TrimStart("@"c), StringComparer.OrdinalIgnoreCase))
    End Function

End Module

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

Partial Public Class CubeItem
    Public Sub New()
    End Sub

    ''' <summary>An item for a business item (named as it, pointing at it by its Guid) or for another value (written in Sydadex SQL).</summary>
    Public Sub New(obj As Object)
        Dim bi = TryCast(obj, IBusinessItem)
        Guid = System.Guid.NewGuid.ToString
        Name = If(bi IsNot Nothing, bi.Name, obj?.ToString)
        AutomaticName = True
        Expression = If(bi IsNot Nothing, bi.NameWithGuid.ToExpression, Sydadex.Sql.ExtensionesDeObject.SydadexSerialize(obj).ToExpression)
    End Sub
End Class
