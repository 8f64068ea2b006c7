/*
 * Adapts an ICatalog for the parser and adds helpers that read a catalogue. ToContext wraps the
 * catalogue in CatalogoDeCatalog and turns the options' variables into replacements; each Parse
 * method builds that context and passes the text through AplicarSustituciones before parsing, so
 * the variables are replaced first. CatalogoDeCatalog caches one TablaDeTable per ITable and one
 * RelacionDeJoin per IJoin, and these wrappers read and write the underlying objects directly. The
 * other helpers walk items, find central tables, search join paths breadth-first and list the @
 * variables in a text.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text.RegularExpressions;

namespace Sydadex.Sql {
    /// <summary>
    /// Parsing over an <see cref="ICatalog"/>: the catalogue is read by the parser as the
    /// <see cref="ICatalogo"/> it joins tables through, with its tables and joins as they are.
    /// </summary>
    public static partial class ExtensionesDeCatalogo {
        /// <summary>A context that parses over the catalogue, with the variables of the options put in place.</summary>
        public static Context ToContext(this ICatalog catalog, ParseOptions options) {
            // With no catalogue, the context parses without one, so every caller here also accepts
            // a null catalogue.
            Context context = catalog == null ? new Context() : new Context(new CatalogoDeCatalog(catalog));
            if (options != null && options.Variables != null) {
                // Variables that are null or have no expression are skipped, and this list
                // replaces any replacements the context already had.
                context.Sustituciones = options.Variables.Where(v => v != null && v.Expression != null)
                    .Select(v => (IReplacement)new VariableReplacement(v)).ToList();
            }
            return context;
        }

        public static string Parse(this ICatalog catalog, string sydadexSql, ParseOptions options = null) {
            Context context = catalog.ToContext(options);
            return context.Parse(context.AplicarSustituciones(sydadexSql));
        }

        public static string ParseSelect(this ICatalog catalog, string sydadexSql, ParseOptions options = null) {
            Context context = catalog.ToContext(options);
            return context.ParseSelect(context.AplicarSustituciones(sydadexSql));
        }

        public static SelectStm ParseSingleSelect(this ICatalog catalog, string sydadexSql, ParseOptions options = null) {
            Context context = catalog.ToContext(options);
            return context.ParseSingleSelect(context.AplicarSustituciones(sydadexSql));
        }

        /// <summary>The SELECT parsed over the catalogue, or with no catalogue when none is given.</summary>
        public static SelectStm ParseSingleSelect(this string sydadexSql, ICatalog catalog = null, ParseOptions options = null) {
            // Works with a null catalogue because ToContext, an extension method, is still called
            // and handles null.
            return catalog.ParseSingleSelect(sydadexSql, options);
        }

        /// <summary>True for a SELECT over a catalogue (FROM DATABASE), false for one over plain tables.</summary>
        public static bool IsCatalogQuery(this ISydadexConsulta query) {
            SelectStm select = query as SelectStm;
            // Any query that is not a SelectStm gives false.
            return select != null && select.IsDatabaseBacked();
        }

        /// <summary>Every business item of the catalogue, each before the items it holds.</summary>
        public static IEnumerable<IBusinessItem> AllItems(this ICatalog catalog) {
            return AllItems(catalog.Items);
        }

        private static IEnumerable<IBusinessItem> AllItems(IEnumerable<IBusinessItem> items) {
            // Walks depth-first, each item before its own items, skipping null lists and null
            // items; for A holding B, which holds C, it yields A, B, C. The result is lazy and is
            // walked again on each enumeration.
            return (items ?? Enumerable.Empty<IBusinessItem>()).Where(i => i != null)
                .SelectMany(i => new[] { i }.Concat(AllItems(i.Items)));
        }

        /// <summary>The tables that no join reaches: the centres the others hang from.</summary>
        public static IEnumerable<ITable> CentralTables(this ICatalog catalog) {
            // Only the Table2 side of a join counts as reached. For joins A→B and B→C, B and C are
            // reached, so A alone is central. With no joins, every table is central.
            List<ITable> reached = (catalog.Joins ?? new List<IJoin>()).Select(j => j.Table2()).ToList();
            return (catalog.Tables ?? new List<ITable>()).Where(t => !reached.Contains(t));
        }

        /// <summary>The joins, in order, of the shortest way from the table to the other one through its catalogue; none if there is no way.</summary>
        public static IEnumerable<IJoin> JoinsWithPathTo(this ITable table, ITable destination) {
            // Joins are followed only from Table1 to Table2, never backwards.
            List<IJoin> joins = table.Catalog == null || table.Catalog.Joins == null ? new List<IJoin>() : table.Catalog.Joins;
            // Maps each table found to the first join that reached it; the start maps to null,
            // which ends the walk back.
            Dictionary<ITable, IJoin> reachedBy = new Dictionary<ITable, IJoin> { { table, null } };
            Queue<ITable> pending = new Queue<ITable>(new[] { table });
            // Breadth-first, so the first join found for a table lies on a path with the fewest
            // joins; the search stops as soon as the destination is reached.
            while (pending.Count > 0 && !reachedBy.ContainsKey(destination)) {
                ITable current = pending.Dequeue();
                foreach (IJoin join in joins.Where(j => j.Table1() == current)) {
                    ITable next = join.Table2();
                    if (next != null && !reachedBy.ContainsKey(next)) {
                        reachedBy.Add(next, join);
                        pending.Enqueue(next);
                    }
                }
            }
            List<IJoin> path = new List<IJoin>();
            // A destination equal to the start, or one never reached, gives an empty path.
            if (destination != table && reachedBy.ContainsKey(destination)) {
                // Walks back through each join's Table1 and inserts at the front to restore order.
                // For A→B (j1) and B→C (j2), starting from C it collects j2, moves to B, collects
                // j1, then stops at A, giving [j1, j2].
                for (ITable t = destination; reachedBy[t] != null; t = reachedBy[t].Table1()) {
                    path.Insert(0, reachedBy[t]);
                }
            }
            return path;
        }

        /// <summary>The name the table goes by in a query: its alias, or its name when it has none.</summary>
        public static string NombreEfectivo(this ITable table) {
            // An empty alias also falls back to the name.
            return string.IsNullOrEmpty(table.TableAlias) ? table.TableName : table.TableAlias;
        }

        /// <summary>The variables (@NAME) that the Sydadex SQL uses, each once, outside texts and bracketed names.</summary>
        public static IEnumerable<string> SqlVariablesEn(this ICatalog catalog, string sydadexSql) {
            // Quoted texts (with '' inside) and bracketed names are matched whole, so an @ inside
            // them never fills group 1. For "@A = '@B' AND [@C] = @a", only "@A" is returned,
            // because "@a" is the same name when case is ignored and the first spelling is kept.
            return Regex.Matches(sydadexSql ?? string.Empty, @"'(?:[^']|'')*'|\[[^\]]*\]|(@\w+)").OfType<Match>()
                .Where(m => m.Groups[1].Success).Select(m => m.Groups[1].Value)
                .Distinct(StringComparer.OrdinalIgnoreCase).ToList();
        }

        /// <summary>Puts the value of a variable in place of its name.</summary>
        private sealed class VariableReplacement : IReplacement {
            private readonly Regex name;
            private readonly string value;

            public VariableReplacement(ISqlVariable variable) {
                // The name yields "@NAME" whether or not it already starts with @. The \b keeps
                // variable ID from matching inside "@IDX", while "@id" still matches.
                name = new Regex(Regex.Escape("@" + variable.Name.TrimStart('@')) + @"\b", RegexOptions.IgnoreCase);
                value = variable.Expression.SydadexSql();
            }

            public string Replace(string text) {
                // An evaluator is used so that a $ in the value is inserted literally and not read
                // as a substitution pattern.
                return name.Replace(text, m => value);
            }
        }

        /// <summary>The catalogue as the parser reads it; each table and join is read through one object.</summary>
        internal sealed class CatalogoDeCatalog : ICatalogo {
            internal readonly ICatalog Catalog;
            /// <summary>
            /// Keys are the catalogue's own objects, so repeated reads of a table or join return
            /// the same wrapper.
            /// </summary>
            private readonly Dictionary<ITable, TablaDeTable> tablas = new Dictionary<ITable, TablaDeTable>();
            private readonly Dictionary<IJoin, RelacionDeJoin> relaciones = new Dictionary<IJoin, RelacionDeJoin>();

            public CatalogoDeCatalog(ICatalog catalog) {
                Catalog = catalog;
            }

            public string Name {
                get { return Catalog.Name; }
            }

            public IEnumerable<IRelacion> Relaciones {
                // A new list is built on each read, but its items come from the cache.
                get { return (Catalog.Joins ?? new List<IJoin>()).Select(Relacion).ToList(); }
            }

            internal RelacionDeJoin Relacion(IJoin join) {
                if (join == null) {
                    return null;
                }
                RelacionDeJoin relacion;
                if (!relaciones.TryGetValue(join, out relacion)) {
                    relacion = new RelacionDeJoin(this, join);
                    relaciones.Add(join, relacion);
                }
                return relacion;
            }

            internal TablaDeTable Tabla(ITable table) {
                if (table == null) {
                    return null;
                }
                TablaDeTable tabla;
                if (!tablas.TryGetValue(table, out tabla)) {
                    tabla = new TablaDeTable(this, table);
                    tablas.Add(table, tabla);
                }
                return tabla;
            }

            internal TablaDeTable Tabla(string alias) {
                // A table is found by its alias; when none matches, Tabla(null) gives null.
                return Tabla((Catalog.Tables ?? new List<ITable>()).FirstOrDefault(t => t.TableAlias.EsEquivalente(alias)));
            }
        }

        internal sealed class TablaDeTable : ITabla {
            private readonly CatalogoDeCatalog catalogo;
            internal readonly ITable Table;

            public TablaDeTable(CatalogoDeCatalog catalogo, ITable table) {
                this.catalogo = catalogo;
                Table = table;
            }

            public string Name { get { return Table.TableName; } set { Table.TableName = value; } }
            public string Alias { get { return Table.TableAlias; } set { Table.TableAlias = value; } }
            public string NombreCompleto { get { return Table.TableName; } }
            /// <summary>
            /// NombreCompleto is always the table name, while NombreAlias prefers the alias.
            /// </summary>
            public string NombreAlias { get { return Table.NombreEfectivo(); } }
            public IEnumerable<string> Campos { get; set; }
            public ITabla TablaDetalle {
                // The detail table is resolved through the catalogue by its alias, so an alias
                // with no matching table gives null.
                get { return string.IsNullOrEmpty(Table.DetailTableAlias) ? null : catalogo.Tabla(Table.DetailTableAlias); }
                // Only the given table's alias is stored, not the table itself.
                set { Table.DetailTableAlias = value == null ? null : value.Alias; }
            }
            public string WhereAdicional {
                get { return Table.WhereClause == null ? null : Table.WhereClause.SydadexSql(); }
                // The text is wrapped as a new SqlExpression, with its Catalog and FilterType left
                // unset.
                set { Table.WhereClause = value == null ? null : new SqlExpression(value); }
            }
            public int NumRegistros { get { return Table.RowsCount; } set { Table.RowsCount = value; } }
            public bool EsTablaTiempo { get { return Table.IsTimeTable; } set { Table.IsTimeTable = value; } }
            public string CampoYear { get { return Table.YearColumn; } set { Table.YearColumn = value; } }
            public string CampoMonth { get { return Table.MonthColumn; } set { Table.MonthColumn = value; } }
            public string CampoQuarter { get { return Table.QuarterColumn; } set { Table.QuarterColumn = value; } }
            public IEnumerable<string> CamposOrderBy { get { return Table.OrderColumns; } set { Table.OrderColumns = value; } }

            public IEnumerable<ITabla> TablasAdicionales() {
                // Aliases that match no table are dropped.
                return (Table.AdditionalTables ?? Enumerable.Empty<string>()).Select(a => (ITabla)catalogo.Tabla(a)).Where(t => t != null).ToList();
            }
        }

        internal sealed class RelacionDeJoin : IRelacion {
            private readonly CatalogoDeCatalog catalogo;
            internal readonly IJoin Join;

            public RelacionDeJoin(CatalogoDeCatalog catalogo, IJoin join) {
                this.catalogo = catalogo;
                Join = join;
            }

            public ITabla Tabla1() {
                return catalogo.Tabla(Join.Table1());
            }

            public ITabla Tabla2() {
                return catalogo.Tabla(Join.Table2());
            }

            /// <summary>The join's predicate, or the equality of its USING columns pair by pair.</summary>
            public string ClausulaWhere {
                get {
                    List<string> columns1 = (Join.UsingColumnsTable1 ?? Enumerable.Empty<string>()).ToList();
                    // USING columns take precedence; the predicate is used only when Table1 has no
                    // USING columns.
                    if (columns1.Count == 0) {
                        return Join.Predicate == null ? null : Join.Predicate.SydadexSql();
                    }
                    // Without a second list, the same column names are used on both sides. For
                    // [Id, Year] with aliases A and B, this gives "A.Id = B.Id AND A.Year =
                    // B.Year", before any bracketing.
                    List<string> columns2 = (Join.UsingColumnsTable2 ?? columns1).ToList();
                    string alias1 = Tabla1().NombreAlias.EncorchetaSiToca();
                    string alias2 = Tabla2().NombreAlias.EncorchetaSiToca();
                    return string.Join(" AND ", columns1.Select((c, i) => alias1 + "." + c.EncorchetaSiToca() + " = " + alias2 + "." + columns2.ElementAtOrDefault(i).EncorchetaSiToca()));
                }
            }

            public string TipoRelacion() {
                // The join type is given as its enumeration name.
                return Join.JoinType.ToString();
            }
        }
    }
}
