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
