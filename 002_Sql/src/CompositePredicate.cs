/*
 * Collects filter items under one union operator and renders them as SQL in several shapes. ToSql
 * gives one joined string. GetClauses and GetAlternateClauses give clause lists filtered by bux or
 * buw. BuildPredicate gives a StringListClause filtered by subquery state. The operator defaults
 * to AND, can be fixed once through SetUnionOperator, and every rendering path reads it through
 * UnionOperator. The IMultiPredicate members that have no meaning here return null or throw
 * NotSupportedException from their setters.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.CompilerServices;
using Sydadex.Sql;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

internal sealed partial class CompositePredicate : ScriptNodeList<FilterItem>, IMultiPredicate
{
    /// <summary>
    /// Set by the first SetUnionOperator call; after that only the same operator may be set again.
    /// </summary>
    private bool unionOperatorSet;
    private TiposUnionFiltros unionOperator;

    private object storedValue;

    public CompositePredicate(FilterItem predicate) : base(predicate)
    {
        this.unionOperatorSet = false;
        this.unionOperator = TiposUnionFiltros.AND;
    }

    public TiposUnionFiltros UnionOperator()
    {
        return this.unionOperator;
    }

    public void SetUnionOperator(TiposUnionFiltros value)
    {
        // Once the operator is fixed, a different value throws: AND then OR throws, while AND then
        // AND passes.
        if (this.unionOperatorSet & !(value == this.unionOperator))
        {
            throw new ArgumentException(Messages.cqf(-594350875));
        }
        this.unionOperatorSet = true;
        this.unionOperator = value;
    }

    public void AddPredicate(FilterItem predicate)
    {
        base.Add(predicate);
    }

    public IEnumerable<string> GetClauses(QueryContext c)
    {
        // Only items for which bux returns true contribute; the rest are skipped before any SQL is
        // built.
        string[] array = (from FilterItem x in this
                          where x.bux()
                          select x.ToSql(c)).ToArray();
        List<string> result;
        // With AND, or when no item passes, each item's SQL stays a separate clause. Otherwise all
        // items are joined with one separator and wrapped into a single clause, so three OR items
        // yield one string.
        if (this.UnionOperator() == TiposUnionFiltros.AND || array.Count() == 0)
        {
            result = array.ToList<string>();
        }
        else
        {
            result = new List<string>
            {
                Messages.cqf(-594366581) + string.Join(Messages.cqf(-594367129), array) + Messages.cqf(-594366589)
            };
        }
        return result;
    }

    public IEnumerable<string> GetAlternateClauses(QueryContext c)
    {
        // Same shape as GetClauses, but keeps the items for which buw returns true.
        string[] array = (from FilterItem x in this
                          where x.buw()
                          select x.ToSql(c)).ToArray();
        List<string> result;
        if (this.UnionOperator() == TiposUnionFiltros.AND || array.Count() == 0)
        {
            result = array.ToList<string>();
        }
        else
        {
            result = new List<string>
            {
                Messages.cqf(-594366581) + string.Join(Messages.cqf(-594367129), array) + Messages.cqf(-594366589)
            };
        }
        return result;
    }

    internal override string ToSql(QueryContext c)
    {
        // OR picks one separator and any other operator picks the other; IIf evaluates both
        // message arguments before choosing. Unlike GetClauses, no item is skipped here.
        string value = Conversions.ToString(Interaction.IIf(this.UnionOperator() == TiposUnionFiltros.OR, Messages.cqf(-594367129), Messages.cqf(-594366992)));
        return string.Join(value, (from FilterItem x in this
                                   select x.ToSql(c)).ToList<string>());
    }

    public IEnumerable<ColumnExpression> GetNestedItems()
    {
        return from FilterItem x in this
               from prede in x.GetNestedExpressions()
               select prede;
    }

    public StringListClause BuildPredicate(QueryContext c)
    {
        // Items with buy() true are dropped only when the context is a subquery; outside a
        // subquery every item is kept.
        IEnumerable<string> predicates = from FilterItem x in this
                                         where !x.buy() || !c.IsSubquery()
                                         select x.ToSql(c);
        return new StringListClause(predicates, this.UnionOperator());
    }

    public IEnumerable<TableReference> GetSources()
    {
        return from FilterItem x in this
               from columna in x.GetTableReferences()
               select columna;
    }

    public IEnumerable<ITabla> GetDistinctTables()
    {
        // Distinct uses ITabla's default equality, so several references to the same table object
        // count once.
        return (from x in this.GetSources()
                select x.Tabla).Distinct<ITabla>();
    }

    public bool IsAnd
    {
        get
        {
            return this.UnionOperator() == TiposUnionFiltros.AND;
        }
        set
        {
            throw new NotSupportedException();
        }
    }

    public IEnumerable<IPredicateBase> Predicates
    {
        get
        {
            // Builds a fresh list on each read. FilterCondition entries are replaced by the
            // predicate they wrap; other entries pass through as they are.
            List<IPredicateBase> list = new List<IPredicateBase>();
            foreach (IPredicateBase prede in this)
            {
                if (prede is FilterCondition)
                {
                    list.Add(((FilterCondition)(prede)).GetPredicate());
                }
                else
                {
                    list.Add(prede);
                }
            }
            return list;
        }
        set
        {
            throw new NotSupportedException();
        }
    }

    public string SydadexSql()
    {
        QueryContext c;
        // A fresh context in SqlOptions.None mode, so the output does not depend on any caller's
        // context.
        QueryContext context = new QueryContext();
        context.SetMode(SqlOptions.None);
        c = context;
        return this.ToSql(c);
    }

    public IObjeto BusinessObject
    {
        get
        {
            return null;
        }
        set
        {
            throw new NotSupportedException();
        }
    }

    public IMultiPredicate Predicate
    {
        get
        {
            return null;
        }
        set
        {
            throw new NotSupportedException();
        }
    }

    public object Value
    {
        get
        {
            return this.storedValue;
        }
        set
        {
            this.storedValue = RuntimeHelpers.GetObjectValue(value);
        }
    }

    public ICatalog Catalog { get; set; }

    public FilterType FilterType { get; set; }
}
