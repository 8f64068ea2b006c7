using System.Linq;
using Sydadex.Sql;

/// <summary>
/// The child terms of a box; it renders as their SQL joined by commas without spaces.
/// </summary>
internal sealed class TermWrapper : ScriptNodeList<TermExpression>
{
    public TermWrapper(TermExpression salida) : base(salida)
    {
    }

    internal override string ToSql(QueryContext context)
    {
        return string.Join(",", items.Select(item => item.ToSql(context)));
    }
}
