/*
 * Lazily lists the column references of a SELECT statement: one property turns the FROM source's
 * columns, from a table and from a subselect's alias columns, into SQL strings, and one method
 * collects column-type filter items from the statement's predicate source and its HAVING
 * predicate.
 */
using Microsoft.VisualBasic;
using System;
using System.Collections;
using System.Collections.Generic;
using System.Data.SqlTypes;

namespace Sydadex.Sql
{
    public partial class SelectStm : ScriptNode, ISydadexConsulta, IExpression
    {


        private IEnumerable<string> EnumLocalColumns
        {
            get
            {
                // When FROM has both a table and a subselect, the table's columns are yielded
                // first.
                if (FromClause.Table() != null)
                {
                    foreach (TableColumn tablecolumn in FromClause.Table().Columns)
                    {
                        if (tablecolumn.HasName())
                            yield return tablecolumn.SQL();
                    }
                }
                if (FromClause.Subselect != null)
                {
                    foreach (IExpression selectColumn in FromClause.Subselect.AliasColumns)
                    {
                        if (!selectColumn.HasName())
                            yield return selectColumn.SQL();
                    }
                }
            }
        }


        private IEnumerable<FilterItem> EnumTodasLasSqlColumnas()
        {
            // The predicate source is added before HAVING, so its column items are yielded first.
            List<CompositePredicate> predicadosAConsultar = new List<CompositePredicate>();
            if (GetPredicateSource() != null)
                predicadosAConsultar.Add(GetPredicateSource());
            if (havingClause != null)
                predicadosAConsultar.Add(havingClause.Predicate);

            foreach (CompositePredicate p in predicadosAConsultar)
            {
                // A HAVING clause whose Predicate is null is skipped here rather than enumerated.
                if (p == null)
                    continue;
                foreach (FilterItem item in p.Columns)
                {
                    if (item.IsColumn())
                        yield return item;
                }
            }
        }


    }
}
