using System;

internal sealed class LogicalOperatorToken : RelationToken
{
    internal readonly ra Operator;

    public LogicalOperatorToken(ra operadorCondicional)
    {
        Operator = operadorCondicional;
    }

    internal override string ToSql(QueryContext context)
    {
        // Only And and AndNot have text; any other value throws.
        switch (Operator)
        {
            case ra.And:
                return "AND";
            case ra.AndNot:
                return "ANDNOT";
            default:
                throw new NotSupportedException();
        }
    }
}
