/*
 * Lazily walks Descendants and calls Identifier on each one, yielding the non-null results, so
 * descendants without an identifier add nothing.
 */
using System.Collections.Generic;

namespace Sydadex.Sql {
    public partial class Column : ScriptNode, ISydadexColumn {
        private IEnumerable<Column> ColumnList() {
            foreach (var item in this.Descendants()) {
                Column name = item.Identifier();
                if (name == null) continue;
                yield return name;
            }
        }
    }
}
