using System.Collections.Generic;
using System.Linq;
using Sydadex.Sql;

internal sealed class RelationTokenList : ScriptNodeList<RelationToken>
{
    public RelationTokenList(RelationToken salida) : base(salida)
    {
    }

    public RelationTokenList()
    {
    }

    /// <summary>
    /// Anything other than =, &lt;&gt; or &gt;= renders as "like", including operators that the
    /// token itself would reject.
    /// </summary>
    public string OperatorText()
    {
        if (ComparisonOperator() == rb.Equal)
        {
            return "=";
        }
        if (ComparisonOperator() == rb.NotEqual)
        {
            return "<>";
        }
        if (ComparisonOperator() == rb.GreaterOrEqual)
        {
            return ">=";
        }
        return "like";
    }

    /// <summary>
    /// At most one comparison token may appear, since more means a missing parenthesis. None means
    /// Equal.
    /// </summary>
    public rb ComparisonOperator()
    {
        List<RelationToken> list = emr.Where(rel => rel is ComparisonOperatorToken).ToList();
        if (list.Count > 1)
        {
            throw new SydadexException("Existen relaciones sin paréntesis.");
        }
        if (list.Count == 1)
        {
            return ((ComparisonOperatorToken)list.Single()).Operator;
        }
        return rb.Equal;
    }

    public ra LogicalOperator()
    {
        List<RelationToken> list = emr.Where(op => op is LogicalOperatorToken).ToList();
        if (list.Count > 1)
        {
            throw new SydadexException("Existen relaciones sin paréntesis.");
        }
        if (list.Count == 1)
        {
            return ((LogicalOperatorToken)list.Single()).Operator;
        }
        // With no logical token the default is And.
        return ra.And;
    }

    internal override string ToSql(QueryContext context)
    {
        if (emr.Count == 0)
        {
            return string.Empty;
        }
        // The leading space separates the tokens from the preceding text. An empty list adds
        // nothing.
        return string.Concat(" ", base.ToSql(context));
    }
}
