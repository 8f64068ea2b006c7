/*
 * Wraps either a column expression or a join clause as a statement condition, rendered after an IF
 * marker. Exactly one of the two is set, depending on the constructor, and the join clause is
 * checked first wherever both are tested.
 */
using System.Collections.Generic;

namespace Sydadex.Sql
{
    /// <summary>
    /// Representa la condición de una instrucción
    /// </summary>
    internal sealed class ValueExpression : ScriptNode
    {
        internal readonly ColumnExpression columnExpression;
        /// <summary>
        /// Null when built from a column expression, and columnExpression is null when built from a
        /// join clause.
        /// </summary>
        private readonly JoinClause2 joinClause;

        #region Constructors
        /// <summary>
        /// Constructor base
        /// </summary>
        public ValueExpression(ColumnExpression cond) { columnExpression = cond; }
        public ValueExpression(JoinClause2 block) { joinClause = block; }
        #endregion

        #region Instancie properties
        public string GetSql()
        {
            if (joinClause != null)
            {
                return joinClause.SQL();

            }
            // Reached only when no join clause was given.
            return columnExpression.SQL();
        }
        #endregion

        internal override string ToSql(QueryContext c)
        {
            if (joinClause != null)
            {
                // The IF marker is prepended in both branches, so callers receive the full
                // condition text.
                return Strings.IF + joinClause.RenderSql(c);
            }
            return Strings.IF + columnExpression.RenderSql(c);
        }

        internal override IEnumerable<ScriptNode> GetChildNodes()
        {
            // Unset members are trimmed, leaving a single child node.
            return this.TrimNodesList(columnExpression, joinClause);
        }
    }
}
