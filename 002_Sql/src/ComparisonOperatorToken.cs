/*
 * Holds the comparison operator parsed from a relation and renders it as its SQL symbol or
 * keyword.
 */
using System;

internal sealed class ComparisonOperatorToken : RelationToken
{
    internal readonly ComparisonOperatorKind Operator;

    public ComparisonOperatorToken(ComparisonOperatorKind operador)
    {
        Operator = operador;
    }

    internal override string ToSql(QueryContext context)
    {
        switch (Operator)
        {
            case ComparisonOperatorKind.Equal:
                return "=";
            case ComparisonOperatorKind.Like:
                return "like";
            case ComparisonOperatorKind.NotEqual:
                return "<>";
            case ComparisonOperatorKind.GreaterOrEqual:
                return ">=";
            // Only Equal, Like, NotEqual and GreaterOrEqual have text. Any other kind throws
            // NotSupportedException when rendered.
            default:
                throw new NotSupportedException();
        }
    }
}
