/*
 * Renders a table-count output line or condition line. Without a condition it gives Response.write
 * TABLE_COUNT(n), or WriteXLS(n) when the XLS flag is set. With a condition it gives If
 * TABLE_COUNT(n) <condition> Then.
 */
using System.Collections.Generic;
using Sydadex.Sql;

internal sealed partial class TableOptions : ScriptNode
{
    internal readonly Projection Condicion;
    internal int TableCount;
    private bool writeXls;

    public TableOptions(int tableCount, bool asXls, Projection condicion)
    {
        TableCount = tableCount;
        writeXls = asXls;
        Condicion = condicion;
    }

    internal override string ToSql(QueryContext context)
    {
        if (Condicion == null)
        {
            string text = !writeXls ? "Response.write TABLE_COUNT({0})" : "WriteXLS({0})";
            return string.Format(text, TableCount);
        }
        // Only the conditional form is suppressed inside a subquery; the unconditional forms are
        // always emitted. For example, count 2 with a condition rendering > 0 gives If
        // TABLE_COUNT(2) > 0 Then.
        if (context.IsSubquery())
        {
            return string.Empty;
        }
        return string.Format("If TABLE_COUNT({0}) {1} Then", TableCount, Condicion.ToSql(context));
    }

    internal override IEnumerable<ScriptNode> GetChildNodes()
    {
        return TrimNodesList(new object[] { Condicion });
    }
}
