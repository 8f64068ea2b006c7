/*
 * Builds column sequences and text blocks for a statement that holds a list of select lists.
 * SelectColumns yields the first list's PK-marked columns first, then the remaining columns of all
 * lists. DistinctColumns leaves out primary key aliases unless IncludeKeyColumns is true. Both
 * skip repeated aliases, compared after upper-casing. SentenciasSQL yields one text block per
 * select list.
 */
using System;
using System.Linq;
using System.Collections.Generic;
using System.Text;
using Sydadex.Sql;

internal sealed partial class TableColumnsStatement : SqlStm, IScriptLines {

    private IEnumerable<Column> SelectColumns() {

        var usedColumns = new List<string>();

        // First() throws InvalidOperationException if there are no select lists. The PK-marked
        // columns are placed ahead of all other columns.
        foreach (Column pk in this.SelectListList.Items.First().Columns()) {
            if (!pk.TieneMarcaPK()) continue;
            usedColumns.Add(pk.GetAliasName().ToUpperInvariant());
            yield return pk;
        }

        foreach (SelectList itemSelect in this.SelectListList.Items) {
            foreach (Column columnItem in itemSelect.Columns()) {

                string name = columnItem.GetAliasName().ToUpperInvariant();

                // The alias is upper-cased, so "Id" and "ID" count as one name and only the first
                // is yielded.
                if (usedColumns.Contains(name)) continue;
                usedColumns.Add(name);

                yield return columnItem;
            }
        }
    }

    private IEnumerable<Column> DistinctColumns() {

        List<string> usedColumns = this.PrimaryKeyColumns().Select(column => column.GetAliasName().ToUpperInvariant()).ToList();
        // When key columns are included, clearing the seeded list lets primary key columns through
        // on their first occurrence.
        if (this.IncludeKeyColumns()) usedColumns.Clear();

        foreach (SelectList itemSelect in this.SelectListList.Items) {
            foreach (Column columnItem in itemSelect.Columns()) {

                string name = columnItem.GetAliasName().ToUpperInvariant();

                if (usedColumns.Contains(name)) continue;
                usedColumns.Add(name);

                yield return columnItem;
            }
        }
    }

    public IEnumerable<string> SentenciasSQL() {
        foreach (var instruccion in this.SelectListList.Items) {

            var sb = new StringBuilder();

            sb.AppendLine(Messages.GetString(-594367075) + String.Join(Messages.GetString(-594367089), this.DescriptionLines(instruccion)));
            sb.AppendLine(Messages.GetString(-594369151));
            sb.AppendLine(ExtensionesDeString.Tabulado(instruccion.Query.SQL()));

            EncabezadoResultado ResultsetHeader = instruccion.ResultsetHeader();
            // The header is appended without a trailing newline, so each block ends with it.
            sb.Append(Messages.GetString(-594369102) + ResultsetHeader);

            yield return sb.ToString();
        }
    }
}
