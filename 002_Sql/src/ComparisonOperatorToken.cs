using System;

internal sealed class ComparisonOperatorToken : RelationToken
{
    internal readonly rb Operator;

    public ComparisonOperatorToken(rb operador)
    {
        Operator = operador;
    }

    internal override string ToSql(QueryContext context)
    {
        // Only these four operators render; any other throws NotSupportedException.
        switch (Operator)
        {
            case rb.Equal:
                return "=";
            case rb.Like:
                return "like";
            case rb.NotEqual:
                return "<>";
            case rb.GreaterOrEqual:
                return ">=";
            default:
                throw new NotSupportedException();
        }
    }
}
