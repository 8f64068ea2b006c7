/*
 * Renders an owner expression, either alone or as an equality with a limit clause, optionally
 * followed by THEN with a default value and a trailing ELSE. DeclareSentence prefixes that text
 * with "OR " and needs a limit. Name comes from the owner.
 */
using System;
using System.Collections.Generic;
using Sydadex.Sql;

internal sealed class SourceNode : ScriptNode, IParameter {
    internal readonly ExpressionWrapper defaultValue;
    private readonly Owner owner;
    private readonly LimitClause limit;
    private readonly bool hasElse;
    public SourceNode(Owner owner, LimitClause limit, ExpressionWrapper defaultValue, bool hasElse) {
        this.owner = owner;
        this.limit = limit;
        this.defaultValue = defaultValue;
        this.hasElse = hasElse;
    }

    internal override IEnumerable<ScriptNode> GetChildNodes()
    {
        return TrimNodesList(limit, owner, defaultValue);
    }

    internal override string ToSql(QueryContext context)
    {
        if (limit == null) {
            // Without a limit only the owner is rendered; the default value and the hasElse flag
            // are ignored.
            return ((ExpressionNode)owner).ToSql(context);
        }

        // Example: owner x, limit 1, default y and hasElse set give "x = 1 THEN y ELSE".
        var text = string.Format("{0} = {1}", ((ExpressionNode)owner).ToSql(context), limit.ToSql(context));
        if (defaultValue != null) {
            text = text + " THEN " + defaultValue.RenderSql(context);
        }

        if (hasElse) {
            text += " ELSE";
        }
        return text;
    }

    public string DeclareSentence
    {
        get
        {
            if (limit == null)
            {
                throw new NotImplementedException();
            }
            // A fresh context in SqlOptions.None mode is used, so the caller's rendering options
            // never reach this text.
            var context = new QueryContext();
            context.Mode(SqlOptions.None);
            return "OR " + ToSql(context);
        }
    }

    public string Name => owner.Name;


}
