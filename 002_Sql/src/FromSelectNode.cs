/*
 * Holds a list of source nodes and renders them in one of two ways. With multi-line off, which
 * both constructors set, it uses the base list rendering. With it on, it renders a parenthesized
 * block. The same items are also exposed as an IParameter sequence.
 */
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using Sydadex.Sql;

internal sealed partial class FromSelectNode : ScriptNodeList<SourceNode>, IEnumerable<IParameter> {
    private bool multiLine;
    public FromSelectNode() {
        SetMultiLine(false);
    }
    public FromSelectNode(SourceNode node) : base(node) {
        SetMultiLine(false);
    }
    public bool IsMultiLine() {
        return multiLine;
    }

    public void SetMultiLine(bool value) {
        multiLine = value;
    }

    internal override string ToSql(QueryContext context) {
        if (!IsMultiLine()) {
            return base.ToSql(context);
        }

        var builder = new StringBuilder("(");
        builder.AppendLine();
        // Each item is rendered with the same context, joined with a separator taken from
        // Messages.cqf, and passed through Tabulado before the closing parenthesis.
        builder.AppendLine(string.Join(Messages.cqf(-594366558), from j in items
                                                                 select j.ToSql(context)).Tabulado());
        builder.Append(')');
        return builder.ToString();
    }

    public IEnumerator<IParameter> GetEnumerator()
    {
        // The cast relies on every item being an IParameter, which SourceNode implements.
        return ((IEnumerable<IParameter>)items).GetEnumerator();
    }

    IEnumerator IEnumerable.GetEnumerator()
    {
        return ((IEnumerable)items).GetEnumerator();
    }
}
