// The base of the node types in AstNodes.cs.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using Sydadex.Sql;

/// <summary>A node built by a grammar rule from the values of the rule's symbols.</summary>
public abstract class GrammarNode : ScriptNode
{
    internal readonly object[] Parts;
    private readonly List<object> items;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();

    protected GrammarNode(object[] parts)
    {
        Parts = parts ?? new object[0];
        items = new List<object>(Parts);
    }

    /// <summary>A kept value: read with no argument, set with one.</summary>
    internal object Find(string name, object[] args)
    {
        if (args.Length == 0)
        {
            object value;
            values.TryGetValue(name, out value);
            return value;
        }
        values[name] = args[0];
        return null;
    }

    /// <summary>Adds a part after those the node was built with.</summary>
    internal void Append(object part) { items.Add(part); }

    /// <summary>The text of a part: nodes and queries rendered, lists item by item.</summary>
    internal static string Render(object part, QueryContext c)
    {
        if (part == null) return string.Empty;
        if (part is string) return (string)part;
        if (part is ScriptNode) return ((ScriptNode)part).ToSql(c);
        if (part is ISql) return ((ISql)part).SQL();
        if (part is IEnumerable) return string.Join(", ", ((IEnumerable)part).Cast<object>().Select(p => Render(p, c)));
        return Convert.ToString(part);
    }

    /// <summary>The parts in order, separated by the separator.</summary>
    internal string RenderParts(QueryContext c, string separator)
    {
        return string.Join(separator, items.Select(p => Render(p, c)).Where(s => !string.IsNullOrEmpty(s)));
    }

    internal override string ToSql(QueryContext c) { return RenderParts(c, " "); }

    internal override IEnumerable<ScriptNode> GetChildNodes() { return TrimNodesList(items.ToArray()); }
}
