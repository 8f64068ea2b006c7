/*
 * Holds one logical connector between relations and renders it as AND or ANDNOT.
 */
using System;

internal sealed class LogicalOperatorToken : RelationToken
{
    internal readonly LogicalOperatorKind Operator;

    public LogicalOperatorToken(LogicalOperatorKind operadorCondicional)
    {
        Operator = operadorCondicional;
    }

    internal override string ToSql(QueryContext context)
    {
        switch (Operator)
        {
            case LogicalOperatorKind.And:
                return "AND";
            case LogicalOperatorKind.AndNot:
                return "ANDNOT";
            // Any kind other than And and AndNot throws NotSupportedException when rendered.
            default:
                throw new NotSupportedException();
        }
    }
}
