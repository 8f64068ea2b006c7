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
