Imports Sydadex.Sql
Imports Xunit

''' <summary>
''' Filters read from their Sydadex SQL text, as the filter panels split them into predicates.
''' </summary>
Public Class PredicateTests

    <Fact>
    Public Sub FilterSplitsIntoPredicatesAndOperands()
        Dim filter = "([Year] BETWEEN 2019 AND 2020) OR [Country] IN ('ES', 'FR')".ToExpression
        ' The two parenthesised predicates joined by a top-level OR make this a multi-predicate
        ' OR.
        Assert.True(filter.IsMultiPredicateOr)
        Dim parts = filter.PredicateList.ToList
        Assert.Equal(2, parts.Count)
        Assert.True(parts(0).IsPredicateBetween)
        ' RightOperandBetween2 is the upper bound of the BETWEEN, 2020; the lower bound is a
        ' separate operand.
        Assert.Equal("2020", parts(0).RightOperandBetween2.SydadexSql)
        Assert.Equal(OperatorType.InList, parts(1).PredicateOperator)
        ' Trim is needed because an item after a comma can keep the space before it.
        Assert.Equal({"'ES'", "'FR'"}, parts(1).ExpressionListItems.Select(Function(e) e.SydadexSql.Trim))
        Assert.Equal("[Country]", parts(1).LeftOperand.SydadexSql)
    End Sub

    <Fact>
    Public Sub VariablesArePutInPlaceAndMeasuresKnown()
        Dim variables As New ExpressionDictionary
        variables.AddOrUpdate("@TOTAL", "SUM([Sales])".ToExpression)
        Dim simplified = "@TOTAL * 2".ToExpression.Simplify(variables)
        ' The variable is replaced by its expression wrapped in parentheses, so operator
        ' precedence survives: "(SUM([Sales])) * 2".
        Assert.Equal("(SUM([Sales])) * 2", simplified.SydadexSql)
        ' IsMeasure looks through variables: @TOTAL stands for a SUM, so it counts as a measure,
        ' while a plain comparison does not.
        Assert.True("@TOTAL".ToExpression.IsMeasure(variables))
        Assert.False("[Country] = 'ES'".ToExpression.IsMeasure(variables))
    End Sub

End Class
