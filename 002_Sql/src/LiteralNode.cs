/*
 * A leaf node whose raw text is emitted unchanged as its SQL. Callers can test whether that text
 * is the | or & symbol.
 */
using System.Collections.Generic;
using Sydadex.Sql;
using Microsoft.VisualBasic.CompilerServices;

internal sealed class LiteralNode : ScriptNode
{
    private string text;

    public LiteralNode(string value)
    {
        text = value;
    }

    public bool IsOr()
    {
        // CompareString with false does a binary, case-sensitive comparison, so only the exact
        // single character matches.
        return Operators.CompareString(text, "|", false) == 0;
    }

    public bool IsAnd()
    {
        return Operators.CompareString(text, "&", false) == 0;
    }

    internal override string ToSql(QueryContext context)
    {
        return text;
    }

    internal override IEnumerable<ScriptNode> GetChildNodes()
    {
        return new ScriptNode[0];
    }
}
