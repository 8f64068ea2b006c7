using System;
using System.Collections.Generic;
using System.Linq;
using Sydadex.Sql;

/// <summary>
/// One entry of a data-source definition: a name and the node that gives its value.
/// </summary>
public sealed class SqlElement : ScriptNode {
    internal readonly string Name;
    public ScriptNode Initializer { get; set; }

    internal SqlElement(ElementName name) {
        Name = name.Text;
    }

    public SqlElement(string name, ScriptNode initializer) {
        Name = name;
        Initializer = initializer;
    }

    /// <summary>Gives the element the parse context of the node it belongs to.</summary>
    internal void SetContext(Context context) {
        Context = context;
    }

    /// <summary>The value of the entry: what its initializer stands for, or null without one.</summary>
    public override object Value() {
        return Initializer == null ? null : Initializer.Value();
    }

    internal override string ToSql(QueryContext context) {
        return Initializer == null ? Name : Name + ":" + Initializer.ToSql(context);
    }

    internal override IEnumerable<ScriptNode> GetChildNodes() {
        return Initializer == null ? new ScriptNode[0] : new ScriptNode[] { Initializer };
    }
}

/// <summary>The name of a definition entry, as written in the script.</summary>
internal sealed class ElementName : ScriptNode {
    internal readonly string Text;

    public ElementName(string text) {
        Text = text;
    }

    internal override string ToSql(QueryContext context) {
        return Text;
    }
}

/// <summary>
/// The entries of a data-source definition (or of a tag list), looked up by name without regard to case.
/// </summary>
internal sealed class DataSourceDefinition : ScriptNodeList<SqlElement> {
    public DataSourceDefinition(SqlElement element) : base(element) {
    }

    /// <summary>The value of the entry with that name, or the fallback when there is none.</summary>
    internal object GetValue(string name, object fallback) {
        SqlElement element = Items.LastOrDefault(e => string.Equals(e.Name, name, StringComparison.OrdinalIgnoreCase));
        return element == null ? fallback : element.Value();
    }

    internal object Values(string name) {
        return GetValue(name, null);
    }

    /// <summary>Every entry by name; a later entry with the same name wins.</summary>
    internal Dictionary<string, object> Values() {
        Dictionary<string, object> values = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
        foreach (SqlElement element in Items) {
            values[element.Name] = element.Value();
        }
        return values;
    }
}

