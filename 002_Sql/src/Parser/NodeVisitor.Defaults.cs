// Defaults of the grammar hooks that NodeBuilder does not override: pass a child's value on,
// gather a list, or refuse the rule.
using System;
using System.Collections.Generic;
using System.Linq;

internal abstract partial class NodeVisitor
{
    protected static object FirstValue(IEnumerable<ParseItem> items)
    {
        return items.ElementAtOrDefault(0).Value;
    }

    protected static object SecondValue(IEnumerable<ParseItem> items)
    {
        return items.ElementAtOrDefault(1).Value;
    }

    /// <summary>A list rule: the list built by the inner rule gets the other values of the rule.</summary>
    protected static object CollectList(IEnumerable<ParseItem> items)
    {
        ParseItem[] tokens = items.ToArray();
        int listIndex = Array.FindIndex(tokens, t => t.Value is INodeList);
        if (listIndex < 0) return FirstValue(items);
        var list = (INodeList)tokens[listIndex].Value;
        int position = 0;
        for (int i = 0; i < tokens.Length; i++)
        {
            if (i == listIndex || !(tokens[i].Value is Sydadex.Sql.ScriptNode)) continue;
            list.InsertNode(i < listIndex ? position++ : list.Count, tokens[i].Value);
        }
        return list;
    }

    /// <summary>A rule of the grammar that this builder does not turn into a statement.</summary>
    protected static Exception Unsupported(IEnumerable<ParseItem> items)
    {
        return new NotSupportedException(string.Join(" ", items.Select(t => t.Text)));
    }
}

/// <summary>A list of nodes that takes items without knowing their type.</summary>
internal interface INodeList
{
    int Count { get; }
    void InsertNode(int index, object node);
}
