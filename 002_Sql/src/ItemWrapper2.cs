using System;
using System.Collections.Generic;
using System.Linq;
using Sydadex.Sql;

internal sealed partial class ItemWrapper2 : ScriptNodeList<ItemSpec> {
    public ItemWrapper2() {
    }
    public ItemWrapper2(ItemSpec item) : base(item) {
    }
    public MessageSummary BuildOrderBy(QueryContext context) {
        return new MessageSummary(from t in items select t.ToSql(context));
    }

    /// <summary>
    /// Outside a subquery this renders an ORDER BY list with each item's direction. Subquery mode is
    /// not supported and throws.
    /// </summary>
    internal override string ToSql(QueryContext context) {
        if (!context.IsSubquery()) {
            return string.Format("ORDER BY {0}", string.Join(", ", from t in items
                                                                   select t.RenderWithDirection(context)));
        }
        throw new NotImplementedException();
    }

    /// <summary>
    /// Flattens the table references of every item's operand, keeping item order.
    /// </summary>
    public IEnumerable<TableReference> GetOrderedColumns()
    {
        return from t in items
               from t1 in t.operand.GetTableReferences()
               select t1;
    }

}
