/*
 * Wraps a column expression in a period function named after a PeriodKind member. Inside a
 * subquery the wrapper is dropped and only the inner expression is emitted.
 */
using System.Collections.Generic;
using Sydadex.Sql;

internal sealed class PeriodFunction : FunctionExpression
{
    private ColumnExpression value;
    internal PeriodKind Period;

    public PeriodFunction(PeriodKind m, ColumnExpression value)
    {
        Period = m;
        this.value = value;
    }

    internal override string ToSql(QueryContext context)
    {
        // In a subquery the period is not applied, so only the bare inner expression is emitted.
        if (context.IsSubquery())
        {
            return value.ToSql(context);
        }
        // Enum.ToString gives the member name, which is upper-cased with invariant culture. The
        // rendered inner expression goes inside the parentheses.
        return string.Format("{0}({1})", Period.ToString().ToUpperInvariant(), value.ToSql(context));
    }

    internal override IEnumerable<ScriptNode> GetChildNodes()
    {
        return new ScriptNode[] { value };
    }

    internal override IEnumerable<ColumnExpression> GetSubExpressions()
    {
        return new ColumnExpression[] { value };
    }
}
