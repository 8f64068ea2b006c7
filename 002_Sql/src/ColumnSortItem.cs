/*
 * A sort item built from a column owner, a LimitClause and an optional ColumnExpression. It
 * renders the column and clause through a message format and appends the expression after a
 * separator when one is present.
 */
#pragma warning disable 219
using Sydadex.Sql;

sealed class ColumnSortItem : ScriptNode
{
    private Owner column;
    private LimitClause clause;
    private ColumnExpression expression;

    public ColumnSortItem(Owner columnNode, LimitClause clauseNode)
    {
        column = columnNode;
        clause = clauseNode;
        // The two-argument form leaves the expression null, and ToSql then skips the trailing
        // separator and expression.
        expression = null;
    }

    public ColumnSortItem(Owner columnNode, LimitClause clauseNode, ColumnExpression expressionNode)
    {
        column = columnNode;
        clause = clauseNode;
        expression = expressionNode;
    }

    internal override global::System.Collections.Generic.IEnumerable<ScriptNode> GetChildNodes()
    {
        return this.TrimNodesList(column, clause, expression);
    }

    internal override string ToSql(QueryContext context)
    {
        string result = string.Format(Messages.GetString(-594366932), column.Render(context), clause.Render(context));
        // Only items built with the three-argument constructor carry an expression here.
        if (expression != null)
        {
            result = result + Messages.GetString(-594367430) + expression.Render(context);
        }

        return result;
    }

}
