/*
 * Renders a keyword followed by an alias, and also the body's SQL when the body holds statements;
 * the body is its only child node.
 */
using System.Linq;
using System.Collections.Generic;
using Sydadex.Sql;
using Microsoft.VisualBasic.CompilerServices;

internal sealed class KeywordClause : ScriptNode
{
    private string keyword;
    internal string alias;
    private EmptyStatementNode body;

    public KeywordClause(string keyword, string alias, EmptyStatementNode body)
    {
        this.keyword = keyword;
        this.alias = alias;
        this.body = body;
    }

    public bool IsKeywordMatch()
    {
        // The keyword is upper-cased before a binary comparison, so the keyword's case does not
        // matter but the fixed text must match exactly.
        return Operators.CompareString(this.keyword.ToUpperInvariant(), Messages.cqf(-594363224), false) == 0;
    }

    internal override string ToSql(QueryContext c)
    {
        string text = string.Format(Messages.cqf(-594366932), this.keyword, this.alias).Trim();
        // An empty body leaves just the trimmed keyword and alias.
        if (this.body.GetStatements().Count() == 0)
        {
            return text;
        }
        return string.Format(Messages.cqf(-594368691), text, this.body.ToSql(c));
    }

    internal override IEnumerable<ScriptNode> GetChildNodes()
    {
        ScriptNode[] array = new ScriptNode[]
        {
            this.body
        };
        return array;
    }
}
