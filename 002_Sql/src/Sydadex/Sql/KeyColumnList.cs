/*
 * Works out which columns group a query, as SQL text. An explicit expression list always wins.
 * Otherwise, inside a subquery the parent SELECT's simple dimension columns become the keys, and
 * outside a subquery a forced list yields a single fixed entry. Null means no grouping.
 */
using System;
using System.Text;
using System.Collections.Generic;
using System.Linq;

namespace Sydadex.Sql
{
    /// <summary>
    /// Representa la lista de columnas clave de una agrupación
    /// </summary>
    internal sealed class KeyColumnList : ScriptNode
    {
        private ExpressionList expressions;
        private bool forced;

        /// <summary>
        /// No expressions are given, so the keys are derived from context at render time; forced
        /// makes that derivation produce keys.
        /// </summary>
        public KeyColumnList(bool forced)
        {
            this.forced = forced;
            expressions = null;

        }

        /// <summary>
        /// Leaves forced false, but it is never consulted because an explicit list returns first.
        /// </summary>
        public KeyColumnList(ExpressionList open)
        {
            expressions = open;
        }

        public KeyColumnSet GetKeyColumns(QueryContext c)
        {
            if (expressions != null)
            {
                return new KeyColumnSet(from O in expressions.GetNodes() select O.SQL());
            }

            if (c.IsSubquery())
            {
                if (GetParentSelect() == null)
                {
                    return null;
                }
                IEnumerable<Column> colsAll = GetParentSelect().GetPlainColumns();
                List<Column> colsKeys = (from C in colsAll where C.IsSimpleDimension() select C).ToList();
                int countValues = (from C in colsAll where C.HasDynamicExpression() select C).Count();

                // Example: two simple dimension columns and one dynamic column give a set of both
                // dimensions; with no dynamic column the result is null unless forced.
                if (forced || (colsKeys.Count() > 0 && countValues != 0))
                {
                    IEnumerable<string> strHaving = from C in colsKeys select C.expression.SQL();
                    return new KeyColumnSet(strHaving);
                }
            }
            else if (forced)
            {
                return new KeyColumnSet(new string[] { Messages.GetString(-594365315) });
            }

            return null;
        }
        internal override IEnumerable<ScriptNode> GetChildNodes()
        {
            return TrimNodesList(expressions);
        }
    }
}
