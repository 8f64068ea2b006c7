using System.Collections.Generic;
using Sydadex.Sql;

/// <summary>
/// Wraps one composite predicate as a filter clause; the predicate may be absent, and only
/// HasFilter guards that case.
/// </summary>
internal sealed class FilterNode : ScriptNode
{
    private CompositePredicate filter;

    public FilterNode()
    {
    }

    public FilterNode(CompositePredicate c)
    {
        this.SetFilter(c);
    }

    public bool HasFilter()
    {
        return !(this.GetFilter() == null);
    }

    public CompositePredicate GetFilter()
    {
        return this.filter;
    }

    public void SetFilter(CompositePredicate c)
    {
        this.filter = c;
    }

    internal override IEnumerable<ScriptNode> GetChildNodes()
    {
        List<ScriptNode> c = new List<ScriptNode>();
        if (this.HasFilter())
        {
            c.Add(this.GetFilter());
        }
        return c;
    }

    /// <summary>
    /// Calls GetFilter().ToSql without a null check, so a node with no filter throws here; callers
    /// should check HasFilter first.
    /// </summary>
    internal override string ToSql(QueryContext c)
    {
        return StringUtils.Format(Messages.cqf(-594350213), this.GetFilter().ToSql(c));
    }
}
