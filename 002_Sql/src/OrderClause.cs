/*
 * Renders a fixed leading message string followed by its ColumnConstraint list, and reports that
 * list as its only child node.
 */
#pragma warning disable 219
using Sydadex.Sql;

sealed class OrderClause : ScriptNode
{
    internal ColumnConstraint items;
    public OrderClause(ColumnConstraint itemList)
    {
        items = itemList;
    }
    internal override string ToSql(QueryContext context)
    {
        return Messages.GetString(-594378258) + items.Render(context);
    }
    internal override global::System.Collections.Generic.IEnumerable<ScriptNode> GetChildNodes()
    {
        return new ScriptNode[] { items };
    }
}
