/*
 * Models a single filter condition: a left column expression, an operator text and either a right
 * column expression or a value list, optionally negated. ToSql picks its output in order. With no
 * operator it renders only the left side, and a non-pattern operator gives a binary comparison. A
 * pattern operator outside subquery mode gives a plain operator form, and inside subquery mode it
 * expands into match expressions through RenderPattern. Operator maps the operator text to a
 * TiposOperador. GetPredicate may return a referenced FromClause2's predicate in place of this
 * condition.
 */
#pragma warning disable 219
using System.Collections.Generic;
using System.Linq;
using Sydadex.Sql;

internal sealed class FilterCondition : FilterItem
{
    internal string operatorText;
    private readonly ScriptNodeViewList values;

    /// <summary>
    /// Exactly one of Right and values is set; any right node that is not a ColumnExpression is
    /// cast to ScriptNodeViewList, and any other node type throws InvalidCastException.
    /// </summary>
    public FilterCondition(bool negated, ColumnExpression left, string operatorValue, ScriptNode right) : base(negated)
    {
        Left = left;
        operatorText = operatorValue;
        if (right is ColumnExpression)
        {
            Right = (ColumnExpression)right;
        }
        else
        {
            values = (ScriptNodeViewList)right;
        }
    }

    /// <summary>
    /// Only Left and Right are listed, so the value list is not reported as a child node.
    /// </summary>
    internal override global::System.Collections.Generic.IEnumerable<ScriptNode> GetChildNodes()
    {
        return this.TrimNodesList(Left, Right);
    }

    internal override string ToSql(QueryContext context)
    {
        object prefix = Negated ? Messages.GetString(-594363523) : string.Empty;
        // A null or empty operator means the condition is the left expression alone, with the
        // negation prefix if negated.
        if (string.IsNullOrEmpty(operatorText))
        {
            return (prefix.ToString() + Left.Render(context));
        }

        if (!IsPatternOperator())
        {
            return (prefix.ToString() + string.Format(Messages.GetString(-594363544), Left.Render(context), operatorText, Right.Render(context)));
        }

        // Outside subquery mode, pattern operators are written as operator text, with the value
        // list rendered in place of Right when there is one.
        if (!context.IsSubquery())
        {
            if (values == null)
            {
                return (prefix.ToString() + string.Format(Messages.GetString(-594364264), Left.Render(context), operatorText, Right.Render(context)));
            }
            else
            {
                return (prefix.ToString() + string.Format(Messages.GetString(-594364274), Left.Render(context), operatorText, values.Render(context)));
            }
        }

        // This one pattern operator uses its own two-operand format instead of RenderPattern.
        if (operatorText == Messages.GetString(-594364238))
        {
            return (prefix.ToString() + string.Format(Messages.GetString(-594364251), Left.Render(context), Right.Render(context)).EnUnaLinea());
        }

        // Each value becomes one pattern. A single value is returned bare; for example, three
        // values give three patterns joined by a separator, wrapped in opening and closing strings
        // and collapsed to one line.
        if (values != null)
        {
            List<string> patterns = values.Items.Select(m => RenderPattern(context, (ValueNode)m)).ToList();
            return patterns.Count == 1 ? patterns.Single() : string.Concat(Messages.GetString(-594366581), string.Join(Messages.GetString(-594367129), patterns), Messages.GetString(-594366589)).EnUnaLinea();
        }

        // A lone right expression must support enumeration; otherwise a QueryException naming the
        // operator is thrown.
        if (!Right.SupportsEnumeration())
            throw new Sydadex.Sql.QueryException(string.Format(Messages.GetString(-594364414), operatorText));
        else
            return RenderPattern(context, Right);
    }
    /// <summary>
    /// Strips single quotes from both ends of the rendered value. A wildcard string is then
    /// appended unless the operator is the text Operator maps to TerminaEn, and prefixed unless it
    /// is the text mapped to ComienzaPor. For example, 'abc' with the ComienzaPor text becomes abc
    /// followed by the wildcard only. These checks compare the raw operator text, whereas Operator
    /// compares its upper-cased form.
    /// </summary>
    private string RenderPattern(QueryContext context, ScriptNode node)
    {
        string rendered = node.Render(context);
        string pattern = rendered.Trim(new[] { '\'' });
        if (operatorText != Messages.GetString(-594364293))
        {
            pattern = pattern + Messages.GetString(-594364309);
        }
        if (operatorText != Messages.GetString(-594364317))
        {
            pattern = Messages.GetString(-594364309) + pattern;
        }
        // Negation is expressed by the choice of format here, not by the prefix used in the other
        // ToSql paths.
        if (Negated)
        {
            return string.Format(Messages.GetString(-594364015), Left.Render(context), pattern);
        }
        else
        {
            return string.Format(Messages.GetString(-594363970), Left.Render(context), pattern);
        }
    }

    /// <summary>
    /// Exact, case-sensitive match against four operator texts; three of them are the ones Operator
    /// maps to Contiene, ComienzaPor and TerminaEn.
    /// </summary>
    private bool IsPatternOperator()
    {
        return new string[]
        {
            Messages.GetString(-594363997),
            Messages.GetString(-594364317),
            Messages.GetString(-594364293),
            Messages.GetString(-594364238)
        }.Contains(operatorText);
    }

    #region "Operadores"
    public override TiposOperador Operator
    {
        get
        {
            // A negated condition maps only the three pattern texts, and any other operator throws
            // NotSupportedException.
            if (Negated)
            {
                string upper = operatorText.ToUpperInvariant();
                if (upper == Messages.GetString(-594363997))
                {
                    return TiposOperador.NoContiene;
                }
                else if (upper == Messages.GetString(-594364317))
                {
                    return TiposOperador.NoComienzaPor;
                }
                else if (upper == Messages.GetString(-594364293))
                {
                    return TiposOperador.NoTerminaEn;
                }
                else
                {
                    throw new System.NotSupportedException();
                }
            }
            else
            {
                // Comparison is on the upper-invariant form of the operator. Equality, the four
                // ordering texts and two separate texts for Distinto are accepted besides the
                // pattern ones, and anything else throws.
                string upper = operatorText.ToUpperInvariant();
                if (upper == Messages.GetString(-594363997))
                {
                    return TiposOperador.Contiene;
                }
                else if (upper == Messages.GetString(-594364317))
                {
                    return TiposOperador.ComienzaPor;
                }
                else if (upper == Messages.GetString(-594364293))
                {
                    return TiposOperador.TerminaEn;

                }
                else if (upper == Messages.GetString(-594367430))
                {
                    return TiposOperador.Igual;
                }
                else if (upper == Messages.GetString(-594363950))
                {
                    return TiposOperador.MayorQue;
                }
                else if (upper == Messages.GetString(-594363958))
                {
                    return TiposOperador.MenorQue;
                }
                else if (upper == Messages.GetString(-594363966))
                {
                    return TiposOperador.MenorOIgualQue;
                }
                else if (upper == Messages.GetString(-594363909))
                {
                    return TiposOperador.MayorOIgualQue;
                }
                else if (upper == Messages.GetString(-594367430))
                {
                    return TiposOperador.Igual;
                }
                else if (upper == Messages.GetString(-594363920))
                {
                    return TiposOperador.Distinto;
                }
                else if (upper == Messages.GetString(-594363927))
                {
                    return TiposOperador.Distinto;
                }
                else
                {
                    throw new System.NotSupportedException();
                }
            }
        }
        // The operator cannot be assigned through this property; it always throws.
        set
        {
            throw new System.NotSupportedException();
        }
    }
    #endregion

    /// <summary>
    /// The referenced predicate replaces this condition only when there is no operator, the
    /// condition is a reference, the reference's target is a FromClause2 and that predicate is not
    /// null; in every other case this condition itself is returned.
    /// </summary>
    internal IPredicateBase GetPredicate()
    {
        if (string.IsNullOrEmpty(operatorText) && IsReference())
        {
            ColumnReference2 reference = Left.GetReference();
            if (reference != null)
            {
                if (reference.Target is FromClause2)
                {
                    CompositePredicate predicate = ((FromClause2)reference.Target).Predicate;
                    if (predicate != null)
                    {
                        return predicate;
                    }
                }
            }
        }
        return this;
    }
}
