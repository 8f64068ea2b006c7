/*
 * Wraps an optional CompositePredicate as a script node and renders it into a fixed template. The
 * filter can be given at construction or set later through SetFilter.
 */
using System.Collections.Generic;
using Sydadex.Sql;

internal sealed class FilterNode : ScriptNode
{
    private CompositePredicate filter;

    public FilterNode()
    {
    }

    public FilterNode(CompositePredicate filter)
    {
        this.SetFilter(filter);
    }

    public bool HasFilter()
    {
        return !(this.GetFilter() == null);
    }

    public CompositePredicate GetFilter()
    {
        return this.filter;
    }

    public void SetFilter(CompositePredicate filter)
    {
        this.filter = filter;
    }

    internal override IEnumerable<ScriptNode> GetChildNodes()
    {
        List<ScriptNode> nodes = new List<ScriptNode>();
        // Without a filter the child list is empty rather than holding a null.
        if (this.HasFilter())
        {
            nodes.Add(this.GetFilter());
        }
        return nodes;
    }

    internal override string ToSql(QueryContext c)
    {
        return StringUtils.Format(Messages.cqf(-594350213), this.GetFilter().ToSql(c));
    }
}
