using System;
using System.Collections.Generic;
using System.Linq;

namespace Sydadex.Sql {
    /// <summary>A SELECT parsed over an <see cref="ICatalog"/>: its catalogue, join tree and atomic queries.</summary>
    public partial class SelectStm {
        /// <summary>The catalogue the SELECT was parsed over, when it is an <see cref="ICatalog"/>.</summary>
        public ICatalog Catalog {
            get {
                ExtensionesDeCatalogo.CatalogoDeCatalog catalogo = Catalogo() as ExtensionesDeCatalogo.CatalogoDeCatalog;
                return catalogo == null ? null : catalogo.Catalog;
            }
            set { throw new NotSupportedException(); }
        }

        public FilterType FilterType { get; set; }

        /// <summary>The tables of the SELECT from its central one, each with the join that reaches it.</summary>
        public IDiagram Diagram {
            get {
                SnowflakeTable root = SnowFlake() as SnowflakeTable;
                return root == null ? null : new Diagram(root);
            }
        }

        /// <summary>The queries of each group of columns that the SELECT is computed from, named as its groups.</summary>
        public IEnumerable<IAtomicQuery> AtomicQueries() {
            return GetGroups().Select(g => (IAtomicQuery)new AtomicQuery(g.GetName(), g.BuildSubquery().SQL())).ToList();
        }
    }

    internal sealed class Diagram : IDiagram {
        private readonly SnowflakeTable node;

        public Diagram(SnowflakeTable node) {
            this.node = node;
        }

        public ITable Table {
            get {
                ExtensionesDeCatalogo.TablaDeTable tabla = node.Tabla as ExtensionesDeCatalogo.TablaDeTable;
                return tabla == null ? null : tabla.Table;
            }
        }

        public IJoin Join {
            get {
                ExtensionesDeCatalogo.RelacionDeJoin relacion = node.Join as ExtensionesDeCatalogo.RelacionDeJoin;
                return relacion == null ? null : relacion.Join;
            }
        }

        public IEnumerable<IDiagram> Paths {
            get { return node.ParentTables.Select(t => (IDiagram)new Diagram(t)).ToList(); }
        }
    }

    internal sealed class AtomicQuery : IAtomicQuery {
        private readonly string sql;

        public AtomicQuery(string name, string sql) {
            Name = name;
            this.sql = sql;
        }

        public string Name { get; }

        public string SydadexSql() {
            return sql;
        }
    }
}
