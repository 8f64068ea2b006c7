/*
 * A HAVING term that has no child nodes and always renders as the literal 0.
 */
using System.Collections.Generic;
using Sydadex.Sql;

internal sealed class EmptyExpression : HavingTerm
{
    public EmptyExpression()
    {
    }

    internal override string ToSql(QueryContext context)
    {
        return "0";
    }

    internal override IEnumerable<ScriptNode> GetChildNodes()
    {
        return new ScriptNode[0];
    }
}
