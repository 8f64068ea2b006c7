// The base of the node types in AstNodes.cs.
using System;
using System.Collections.Generic;
using System.Linq;
using Sydadex.Sql;

/// <summary>A node built by a grammar rule from the values of the rule's symbols.</summary>
public abstract class GrammarNode : ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();

    protected GrammarNode(object[] parts)
    {
        Parts = parts ?? new object[0];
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

    /// <summary>The parts in the order of the rule: nodes rendered, other values as text.</summary>
    internal override string ToSql(QueryContext c)
    {
        return string.Join(" ", Parts.Select(p => p is ScriptNode ? ((ScriptNode)p).ToSql(c) : Convert.ToString(p)).Where(s => !string.IsNullOrEmpty(s)));
    }

    internal override IEnumerable<ScriptNode> GetChildNodes() { return TrimNodesList(Parts); }
}
