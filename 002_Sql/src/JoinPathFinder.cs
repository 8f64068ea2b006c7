internal sealed partial class JoinPathFinder
{
    /// <summary>
    /// Relations kept on the search path, each one a RelationView. A relation always sits before
    /// any relation found deeper below its target table.
    /// </summary>
    internal global::System.Collections.Generic.List<Sydadex.Sql.IRelacion> Relations;

    /// <summary>
    /// Pairs of (resolved table, table it was resolved from). A pair is added when every reference
    /// to the first table links to the second.
    /// </summary>
    internal global::System.Collections.Generic.List<global::System.Tuple<Sydadex.Sql.ITabla, Sydadex.Sql.ITabla>> ParentPairs;

    internal Sydadex.Sql.ITabla Root;

    private Sydadex.Sql.ICatalogo catalog;

    /// <summary>
    /// Tables Visit has already entered. A relation into a visited table is not followed again,
    /// which stops the search from looping on cycles.
    /// </summary>
    private global::System.Collections.Generic.List<Sydadex.Sql.ITabla> visited;

    private global::System.Collections.Generic.IEnumerable<TableReference> references;

    /// <summary>
    /// Distinct tables from the references that are not yet resolved. The search works to empty
    /// this list.
    /// </summary>
    private global::System.Collections.Generic.List<Sydadex.Sql.ITabla> pending;

    /// <summary>
    /// Root, followed by the distinct target tables of Relations in their order.
    /// </summary>
    internal global::System.Collections.Generic.List<Sydadex.Sql.ITabla> Ordered;

    /// <summary>
    /// Snapshots of the catalog relations, with both table ends read once at construction.
    /// </summary>
    private global::System.Collections.Generic.IEnumerable<Sydadex.Sql.IRelacion> relationViews;

    public JoinPathFinder(
        Sydadex.Sql.ICatalogo catalog,
        Sydadex.Sql.ITabla root,
        global::System.Collections.Generic.IEnumerable<TableReference> references)
    {
        this.Relations =
                new global::System.Collections.Generic.List<Sydadex.Sql.IRelacion>();
        this.ParentPairs =
                new global::System.Collections.Generic.List<global::System.Tuple<Sydadex.Sql.ITabla, Sydadex.Sql.ITabla>>();
        this.visited =
                new global::System.Collections.Generic.List<Sydadex.Sql.ITabla>();
        this.Ordered =
                new global::System.Collections.Generic.List<Sydadex.Sql.ITabla>();
        this.catalog = catalog;
        this.Root = root;
        this.references = references;
        pending =
                global::System.Linq.Enumerable.ToList<Sydadex.Sql.ITabla>(
                    global::System.Linq.Enumerable.Distinct<Sydadex.Sql.ITabla>(
                        global::System.Linq.Enumerable.Select<TableReference, Sydadex.Sql.ITabla>(
                            this.references,
                            r => r.Tabla)));
        relationViews =
                global::System.Linq.Enumerable.ToList<JoinPathFinder.RelationView>(
                    global::System.Linq.Enumerable.Select<Sydadex.Sql.IRelacion, JoinPathFinder.RelationView>(
                        this.catalog.Relaciones,
                        r => new JoinPathFinder.RelationView(r)));
        // Visit must run before Ordered is filled, because Ordered is built from the Relations
        // that Visit collects. Example: root A, relations A->B and B->C, and one reference to C
        // that links only B. C is resolved while visiting B, so Relations is [A->B] and Ordered is
        // [A, B].
        this.Visit(root);
        this.Ordered.AddRange(
            global::System.Linq.Enumerable.Distinct<Sydadex.Sql.ITabla>(
                global::System.Linq.Enumerable.Concat<Sydadex.Sql.ITabla>(
                    new Sydadex.Sql.ITabla[] { root },
                    global::System.Linq.Enumerable.Select<Sydadex.Sql.IRelacion, Sydadex.Sql.ITabla>(
                        Relations,
                        r => r.Tabla2()))));
    }

    /// <summary>
    /// Depth-first step. It first resolves pending tables whose references all link to this table.
    /// It then follows outgoing relations to unvisited tables. It returns true when this call, or
    /// any call below it, removed a table from pending.
    /// </summary>
    private bool Visit(Sydadex.Sql.ITabla table)
    {
        int before = pending.Count;
        this.visited.Add(table);
        // Iterates over a copy of pending because resolved tables are removed from the list inside
        // the loop.
        foreach (Sydadex.Sql.ITabla candidate
                 in global::System.Linq.Enumerable.ToList<Sydadex.Sql.ITabla>(this.pending))
        {
            if (candidate == table)
            {
                pending.Remove(table);
                continue;
            }

            global::System.Collections.Generic.List<TableReference> matches =
                global::System.Linq.Enumerable.ToList<TableReference>(
                    global::System.Linq.Enumerable.Where<TableReference>(
                        references,
                        r => object.ReferenceEquals(r.Tabla, candidate)));
            // A candidate is resolved here only if each of its references lists this table among
            // its linked tables.
            if (matches.TrueForAll(r => global::System.Linq.Enumerable.Contains<Sydadex.Sql.ITabla>(r.LinkedTables(), table)))
            {
                pending.Remove(candidate);
                this.ParentPairs.Add(global::System.Tuple.Create<Sydadex.Sql.ITabla, Sydadex.Sql.ITabla>(candidate, table));
            }
        }

        global::System.Collections.Generic.List<Sydadex.Sql.IRelacion> outgoing =
            global::System.Linq.Enumerable.ToList<Sydadex.Sql.IRelacion>(
                global::System.Linq.Enumerable.Where<Sydadex.Sql.IRelacion>(
                    relationViews,
                    r => r.Tabla1() == table && !this.visited.Contains(r.Tabla2())));
        // Relations leading straight to a still-pending table are tried first, then the remaining
        // outgoing relations.
        global::System.Collections.Generic.List<Sydadex.Sql.IRelacion> preferred =
            global::System.Linq.Enumerable.ToList<Sydadex.Sql.IRelacion>(
                global::System.Linq.Enumerable.Where<Sydadex.Sql.IRelacion>(
                    outgoing,
                    r => pending.Contains(r.Tabla2())));
        global::System.Collections.Generic.List<Sydadex.Sql.IRelacion> others =
            global::System.Linq.Enumerable.ToList<Sydadex.Sql.IRelacion>(
                global::System.Linq.Enumerable.Except<Sydadex.Sql.IRelacion>(outgoing, preferred));
        foreach (Sydadex.Sql.IRelacion rel
                 in global::System.Linq.Enumerable.Concat<Sydadex.Sql.IRelacion>(preferred, others))
        {
            // Checked again because recursion from an earlier relation may already have visited
            // this target.
            if (!this.visited.Contains(rel.Tabla2()))
            {
                // The count is taken before recursing, and the relation is inserted at that index.
                // This puts it ahead of any relations its subtree adds. It is kept only when the
                // subtree resolved something, so dead-end branches leave no relation behind.
                int index = Relations.Count;
                if (this.Visit(rel.Tabla2()))
                {
                    Relations.Insert(index, rel);
                }
            }
        }

        // before was taken ahead of the recursion, so removals made deeper down also count toward
        // the result.
        return before != pending.Count;
    }

    /// <summary>
    /// Returns every table that RelationHelper.Tables gives for the kept relations, without
    /// duplicates and without Root.
    /// </summary>
    public global::System.Collections.Generic.IEnumerable<Sydadex.Sql.ITabla> ReachableTables()
    {
        global::System.Collections.Generic.IEnumerable<Sydadex.Sql.ITabla> tables =
            global::System.Linq.Enumerable.Distinct<Sydadex.Sql.ITabla>(
                global::System.Linq.Enumerable.SelectMany<Sydadex.Sql.IRelacion, Sydadex.Sql.ITabla>(
                    Relations,
                    r => RelationHelper.Tables(r)));
        return global::System.Linq.Enumerable.ToList<Sydadex.Sql.ITabla>(
            global::System.Linq.Enumerable.Except<Sydadex.Sql.ITabla>(
                tables,
                new Sydadex.Sql.ITabla[] { this.Root }));
    }

    /// <summary>
    /// Read-only wrapper that fixes the two table ends at construction and passes ClausulaWhere
    /// reads and TipoRelacion through to the wrapped relation.
    /// </summary>
    public sealed class RelationView : Sydadex.Sql.IRelacion
    {
        private readonly Sydadex.Sql.ITabla first;

        private readonly Sydadex.Sql.ITabla second;

        private readonly Sydadex.Sql.IRelacion inner;

        public RelationView(Sydadex.Sql.IRelacion relation)
        {
            first = relation.Tabla1();
            second = relation.Tabla2();
            inner = relation;
        }

        public string ClausulaWhere
        {
            get
            {
                return inner.ClausulaWhere;
            }

            set
            {
                throw new global::System.NotSupportedException();
            }
        }

        public Sydadex.Sql.ITabla Tabla1()
        {
            return first;
        }

        public Sydadex.Sql.ITabla Tabla2()
        {
            return second;
        }

        public string TipoRelacion()
        {
            return inner.TipoRelacion();
        }
    }
}
