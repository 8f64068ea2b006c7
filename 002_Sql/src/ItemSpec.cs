/*
 * Represents one ORDER BY item: an operand expression plus a direction string. The matching output
 * column is looked up in the parent select's query definition, either by alias ignoring case or by
 * 1-based position. The parent select's OrdersByAlias setting decides whether ToSql writes the
 * operand as given or that column's alias. Every rendering appends the same direction suffix.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Sydadex.Sql;
using Microsoft.VisualBasic.CompilerServices;

internal sealed partial class ItemSpec : ScriptNode
{
    internal readonly ColumnExpression operand;
    internal readonly string direction;
    public ItemSpec(ColumnExpression operand, string direction)
    {
        this.operand = operand;
        this.direction = direction;
    }
    internal override IEnumerable<ScriptNode> GetChildNodes()
    {
        return new ScriptNode[] { operand };
    }

    private Column ResolveColumn()
    {
        var columns = GetParentSelect().GetQueryDefinition().Columns();
        Column column = null;
        if (operand.IsIdentifier())
        {
            // SingleOrDefault throws if two columns share the alias ignoring case; no match leaves
            // column null.
            column = (from j in columns
                      where j.GetAliasName().ToUpperInvariant() == operand.GetIdentifier().GetName().ToUpperInvariant()
                      select j).SingleOrDefault();
        }
        else if (operand.IsInteger())
        {
            // Positions are 1-based: an operand of 2 gives index 1, the second column. Zero,
            // negatives or a number past the last column leave column null.
            var index = Conversions.ToInteger(operand.SQL()) - 1;
            if (index >= 0 && index <= columns.Count() - 1)
            {
                column = columns.ElementAt(index);
            }
        }

        if (column == null)
        {
            // Reached when the operand is neither an identifier nor an integer, or when neither
            // lookup found a column.
            throw new QueryException("No se pudo determinar la columna de resultado para el lambda");
        }
        return column;
    }

    private String DirectionSuffix()
    {
        // Only a direction equal, in upper case, to the Messages.cqf value adds " DESC"; any other
        // value adds nothing.
        return direction.ToUpperInvariant() == Messages.cqf(-594350310) ? " DESC" : String.Empty;
    }

    public string GetColumnName()
    {
        return ResolveColumn().GetIdentifierExpression().Text + DirectionSuffix();
    }

    internal override string ToSql(QueryContext context)
    {
        string result;
        // The operand is rendered as written unless OrdersByAlias holds; in that case the resolved column's
        // alias is used instead.
        if (!GetParentSelect().OrdersByAlias())
        {
            result = StringUtils.Format("{0}{1}", ((ExpressionNode2)operand).ToSql(context), DirectionSuffix());
            return result;
        }

        result = StringUtils.Format("{0}{1}", ResolveColumn().GetAliasName().EncorchetaSiToca(), DirectionSuffix());
        return result;
    }

    public string GetColumnSql()
    {
        return ResolveColumn().expression.SQL() + DirectionSuffix();
    }

    public string RenderWithDirection(QueryContext context)
    {
        return ((ExpressionNode2)operand).ToSql(context) + DirectionSuffix();
    }
}
