using System.Collections.Generic;
using System.Linq;
using Sydadex.Sql;

internal sealed class Projection : ScriptNode {
    internal OrderClause head;
    internal ItemWrapper2 orders;
    internal RowLimit trailer;
    public Projection(OrderClause head, ItemWrapper2 orders, RowLimit trailer) {
        this.head = head;
        this.orders = orders;
        this.trailer = trailer;
    }

    /// <summary>
    /// Present parts are joined by spaces in the order head, ORDER BY, trailer, then wrapped in
    /// parentheses. If all three are null the result is "()".
    /// </summary>
    internal override string ToSql(QueryContext context) {
        var parts = new List<string>();
        if (head != null) {
            parts.Add(head.Render(context));
        }

        if (orders != null) {
            parts.Add("ORDER BY " + string.Join(", ", from t1 in orders.items
                                                       select t1.RenderWithDirection(context)));
        }

        if (trailer != null) {
            parts.Add(trailer.GetText());
        }
        return "(" + string.Join(" ", parts) + ")";
    }

    /// <summary>
    /// The trailer is rendered but not returned as a child node.
    /// </summary>
    internal override IEnumerable<ScriptNode> GetChildNodes()
    {
        var nodes = new List<ScriptNode>();
        if (head != null) {
            nodes.Add(head);
        }

        if (orders != null) {
            nodes.Add(orders);
        }
        return nodes;
    }

}
