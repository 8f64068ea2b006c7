/*
 * Gathers the operator tokens of one relation and derives from them a single comparison operator
 * and a single logical operator, each with a default when absent. More than one token of either
 * kind raises SydadexException, since the relation then needs parentheses. When rendered, the list
 * adds a leading space, or nothing at all when it is empty.
 */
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

    public string OperatorText()
    {
        // Each test calls ComparisonOperator again, which re-filters the list and can throw. Every
        // kind other than Equal, NotEqual and GreaterOrEqual maps to like.
        if (ComparisonOperator() == ComparisonOperatorKind.Equal)
        {
            return "=";
        }
        if (ComparisonOperator() == ComparisonOperatorKind.NotEqual)
        {
            return "<>";
        }
        if (ComparisonOperator() == ComparisonOperatorKind.GreaterOrEqual)
        {
            return ">=";
        }
        return "like";
    }

    public ComparisonOperatorKind ComparisonOperator()
    {
        List<RelationToken> list = items.Where(rel => rel is ComparisonOperatorToken).ToList();
        if (list.Count > 1)
        {
            throw new SydadexException("Existen relaciones sin paréntesis.");
        }
        if (list.Count == 1)
        {
            return ((ComparisonOperatorToken)list.Single()).Operator;
        }
        // No comparison token means Equal. For example, a list holding only a LogicalOperatorToken
        // gives Equal.
        return ComparisonOperatorKind.Equal;
    }

    public LogicalOperatorKind LogicalOperator()
    {
        List<RelationToken> list = items.Where(op => op is LogicalOperatorToken).ToList();
        if (list.Count > 1)
        {
            throw new SydadexException("Existen relaciones sin paréntesis.");
        }
        if (list.Count == 1)
        {
            return ((LogicalOperatorToken)list.Single()).Operator;
        }
        // With no logical token the default is And.
        return LogicalOperatorKind.And;
    }

    internal override string ToSql(QueryContext context)
    {
        if (items.Count == 0)
        {
            return string.Empty;
        }
        // The space is added only when tokens exist, so an empty list contributes no text.
        return string.Concat(" ", base.ToSql(context));
    }
}
