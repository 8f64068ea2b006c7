/*
 * Holds a block of statements. It renders each child in order, and ToString wraps the body between
 * BEGIN and END markers.
 */
using System.Text;
using System.Collections;
using System.Collections.Generic;

namespace Sydadex.Sql
{
    /// <summary>
    /// Representa un bloque de instrucciones
    /// </summary>
    internal sealed partial class SqlStatementList : ScriptNodeList<SqlStm>
    {

        /// <summary>
        /// Constructor base
        /// </summary>
        public SqlStatementList() { }

        public SqlStatementList(SqlStm node) : base(node) { }

        /// <summary>
        /// Delegates to SubInstrucciones on the base list.
        /// </summary>
        public IEnumerable<IInstruccion> GetInstructions()
        {
            return SubInstrucciones();
        }

        internal override string ToSql(QueryContext c)
        {
            var strSQL = new StringBuilder();
            // Each statement is followed by an empty line, so statements in the output are
            // separated by blank lines.
            foreach (ScriptNode N in GetChildNodes())
            {
                strSQL.AppendLine(N.RenderSql(c));
                strSQL.AppendLine();
            }
            return strSQL.ToString();
        }

        public override string ToString()
        {
            var strSQL = new StringBuilder();
            strSQL.AppendLine(Strings.BEGIN);
            // The body is indented with Tabulado so it nests inside the BEGIN/END pair.
            strSQL.AppendLine(GetBodySql().Tabulado());
            strSQL.AppendLine(Strings.END);
            return strSQL.ToString();
        }
    }
}
