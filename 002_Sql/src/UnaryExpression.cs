/*
 * A function expression that evaluates to a FileInfo for the path produced by its inner node. When
 * rendered it opens System.IO.FileInfo( before the node's SQL. It has no column sub-expressions.
 */
using System.Collections.Generic;
using System.IO;
using Sydadex.Sql;
using Microsoft.VisualBasic.CompilerServices;

internal sealed class UnaryExpression : FunctionExpression
{
    private readonly JoinClause2 node;

    public UnaryExpression(JoinClause2 node)
    {
        this.node = node;
    }

    internal override IEnumerable<ColumnExpression> GetSubExpressions()
    {
        return new ColumnExpression[0];
    }

    internal override string ToSql(QueryContext context)
    {
        return string.Concat("System.IO.FileInfo(", node.ToSql(context));
    }

    internal override IEnumerable<ScriptNode> GetChildNodes()
    {
        return TrimNodesList(new object[] { node });
    }

    public override object Value()
    {
        // The inner value is converted to text with Conversions.ToString. Creating a FileInfo only
        // describes the path, so the file does not have to exist.
        return new FileInfo(Conversions.ToString(node.Value()));
    }

    public override string ToString()
    {
        return SQL();
    }
}
