/*
 * A list of script nodes used as a value list. ToSql renders the items and joins them with one
 * separator when every item is single-line and another otherwise. ToTypedValue converts ValueNode
 * items into a runtime list.
 */
#pragma warning disable 219
using System.Linq;
using Sydadex.Sql;
using Microsoft.VisualBasic.CompilerServices;

sealed class ScriptNodeViewList : ScriptNodeList<ScriptNode>
{
    public ScriptNodeViewList()
    {
    }
    public ScriptNodeViewList(ScriptNode node) : base(node)
    {
    }

    /// <summary>
    /// The cast is lazy and throws InvalidCastException on enumeration if any item is not a
    /// ValueNode.
    /// </summary>
    private global::System.Collections.Generic.IEnumerable<ValueNode> GetValueNodes()
    {
        return Items.Cast<ValueNode>();
    }

    /// <summary>
    /// When all values share one type, builds a List of that type and adds each value through a
    /// late-bound call named by a message string. Otherwise it returns a List of object. For
    /// example, 1 and 2 give a List of Int32, while 1 and "a" give a List of object. An empty list
    /// has zero types and yields an empty List of object.
    /// </summary>
    public object ToTypedValue()
    {
        global::System.Collections.Generic.IEnumerable<System.Type> types = GetValueNodes().Select(GetValueType).Distinct();
        if (types.Count() == 1)
        {
            global::System.Type listType = typeof(global::System.Collections.Generic.List<>).MakeGenericType(new[] { types.Single() });
            object list = global::System.Activator.CreateInstance(listType);
            GetValueNodes().ToList().ForEach(delegate (ValueNode node)
            {
                NewLateBinding.LateCall(list, null, Messages.GetString(-594346877), new[] { node.Value() }, null, null, null, true);
            });
            return list;
        }
        else
        {
            return GetValueNodes().Select(GetValue).ToList();
        }
    }
    internal override string ToSql(QueryContext context)
    {
        // Leading and trailing line breaks are trimmed from each item first, so they do not count
        // against the single-line check.
        global::System.Collections.Generic.List<string> lines = Items.Select(m => m.Render(context).TrimCrLf()).ToList();
        if (lines.TrueForAll(IsSingleLine))
            return string.Join(Messages.GetString(-594367089), lines);
        else
            return string.Join(Messages.GetString(-594366558), lines);
    }

    private static global::System.Type GetValueType(ValueNode node)
    {
        return node.ValueType();
    }
    private static object GetValue(ValueNode node)
    {
        return node.Value();
    }
    private static bool IsSingleLine(string text)
    {
        return text.Lineas().Count() == 1;
    }
}
