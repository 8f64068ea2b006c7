using System.Collections.Generic;

namespace Sydadex.Sql
{
    /// <summary>
    /// Envuelve una expresión de columna dentro de un lote de instrucciones
    /// </summary>
    internal sealed class ExpressionWrapper : ScriptNode
    {
        private readonly ColumnExpression expression;

        /// <summary>
        /// Constructor base
        /// </summary>
        public ExpressionWrapper(ColumnExpression cond) { expression = cond; }

        /// <summary>
        /// Renders the expression unchanged, without the IF prefix that ValueExpression adds.
        /// </summary>
        internal override string ToSql(QueryContext c)
        {
            return expression.RenderSql(c);
        }

        internal override IEnumerable<ScriptNode> GetChildNodes()
        {
            // The wrapped expression is the only child.
            return new ScriptNode[] { expression } ;
        }

    }
}
