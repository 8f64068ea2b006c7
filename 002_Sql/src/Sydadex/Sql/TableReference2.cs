/*
 * Models the source of the columns in a statement, which may be a named table, an insert column
 * list with an optional filtering scope, or a nested SELECT. The three constructors decide which
 * fields are set. Most queries check the nested SELECT first, then the insert columns, then a
 * table declared earlier in the context. GetColumns can also borrow columns from other references
 * to the same table in the batch. ToSql and CreateSqlQuery follow the same order to emit text.
 */
using System;
using System.Text;
using System.Collections.Generic;
using System.Linq;

namespace Sydadex.Sql
{
    /// <summary>
    /// Representa la parte de las columnas de una instrucción SELECT
    /// </summary>
    internal sealed partial class TableReference2 : ScriptNode
    {
        private TableIdentifier table;
        /// <summary>
        /// Set only by the subquery constructor, together with subqueryScope.
        /// </summary>
        private ColumnRef2 insertColumns;
        /// <summary>
        /// Set only when built from an AliasedSelect.
        /// </summary>
        internal SelectStm selectStatement;
        private SubqueryScope subqueryScope;
        /// <summary>
        /// Applies only when rendering outside a subquery.
        /// </summary>
        internal readonly bool distinct;

        /// <summary>
        /// Constructor para instanciar columnas a partir de una tabla
        /// </summary>
        public TableReference2(bool distinct, TableIdentifier tbl)
        {
            SetTable(null);
            insertColumns = null;
            selectStatement = null;
            this.distinct = distinct;
            SetTable(tbl);
        }
        /// <summary>
        /// Constructor para instanciar columnas a partir de una subconsulta
        /// </summary>
        public TableReference2(bool distinct, TableIdentifier tbl, ColumnRef2 cols, SubqueryScope scope)
        {
            SetTable(null);
            insertColumns = null;
            selectStatement = null;
            this.distinct = distinct;
            SetTable(tbl);
            insertColumns = cols;
            subqueryScope = scope;
        }

        /// <summary>
        /// Constructor para instanciar columnas a partir de una instrucción SELECT
        /// </summary>
        /// <param name="grupoSel"></param>
        public TableReference2(bool distinct, AliasedSelect grupoSel)
        {
            SetTable(null);
            insertColumns = null;
            selectStatement = null;

            this.distinct = distinct;
            // Takes the first node of the aliased group; this throws if the group is empty or its
            // first node is not a SelectStm.
            selectStatement = (SelectStm)grupoSel.GetNodes().First();
        }
        /// <summary>
        /// Tabla a la que hace referencia la parte de las columnas
        /// </summary>
        public TableIdentifier GetTable()
        {
            return table;
        }
        public void SetTable(TableIdentifier value)
        {
            table = value;
        }
        /// <summary>
        /// Elementos que conforman al SELECT en caso de que es una subconsulta
        /// </summary>
        public IEnumerable<Column> GetColumns()
        {
            // Sources are tried in priority order: nested SELECT, insert columns, then the source
            // of a declared table.
            if (selectStatement != null)
            {
                return selectStatement.GetQueryDefinition().GetColumns();
            }
            else if (insertColumns != null)
            {
                return insertColumns.GetColumns();
            }
            else if (GetDeclaredTable() != null)
            {
                return GetDeclaredTable().Source.GetColumns();
            }
            //Obtenemos las columnas que se usan de esta tabla en las otras referencias
            List<ExecutionScope> otherScopes = GetBatch().GetScopes().Where(C => C.GetTableReference() != this && C.GetTableName().ToUpperInvariant() == GetTable().NombreCompleto.ToUpperInvariant()).ToList();
            // Only references that can answer from their own SELECT, insert list or declared table
            // are asked, so none of them falls back to scanning scopes again. Duplicate columns
            // across references are collapsed.
            return otherScopes.Select(F => F.GetTableReference()).Where(R => R.selectStatement != null || R.insertColumns != null || R.GetDeclaredTable() != null).SelectMany(R => R.GetColumns()).Distinct().ToList();
        }
        /// <summary>
        /// Devuelve una referencia a las cláusulas de columna que se enuncian en el SELECT
        /// </summary>
        public IEnumerable<ColumnProjection> GetProjections()
        {
            if (selectStatement != null)
            {
                // For a nested SELECT the projections come from its column keys.
                return selectStatement.GetColumnKeys();
            }
            else if (insertColumns != null)
            {
                // Each insert column becomes a projection over its expression; a plain table has
                // none.
                return from C in insertColumns.GetColumns() select new ColumnProjection(C.expression);
            }

            return new ColumnProjection[0];
        }
        /// <summary>
        /// Devuelve los nombres de las columnas que tienen la marca de Primary key (HasMarkPK)
        /// </summary>
        public IEnumerable<string> GetPrimaryKeyNames()
        {
            // Uses each column's alias name, and the result is materialised.
            return (from F in GetColumns() where F.TieneMarcaPK() select F.GetAliasName()).ToList();
        }

        /// <summary>
        /// Runs after construction; every insert target column must be updatable, or a
        /// QueryException stops processing.
        /// </summary>
        protected internal override void PostInit()
        {
            // Miramos si estamos en un POST INSERT SELECT
            if (insertColumns != null)
            {
                foreach (Column C in insertColumns.GetColumns())
                {
                    if (!C.expression.IsUpdatable())
                    {
                        throw new QueryException(Errors.INSERTING_IN_NON_UPDATEABLE_COLUMN);
                    }
                }
            }
        }

        /// <summary>
        /// A declared table without its own SELECT lends the SELECT of its source, so declared
        /// table variables act like subqueries.
        /// </summary>
        public SelectStm GetSelectStatement()
        {
            if (selectStatement != null)
            {
                return selectStatement;
            }
            else if (GetDeclaredTable() != null)
            {
                return GetDeclaredTable().Source.selectStatement;
            }
            return null;
        }
        internal SqlNode CreateSqlQuery()
        {
            if (GetSelectStatement() != null)
            {
                // Builds with a new QueryContext, so nothing from the caller's rendering context
                // carries over.
                return GetSelectStatement().BuildSelectQuery(new QueryContext());
            }
            else if (subqueryScope != null && subqueryScope.Filters.GetNodes().Count() > 0)
            {
                string strSQL = string.Format(Strings.CLAUSE_SELECT_SQL_S_IN_T_ST_S, string.Join(Strings.LIST_SEPARATOR, from H in insertColumns.GetColumns() select H.SQL()), GetTable().NombreCompleto, subqueryScope.Filters.SQL());
                return new SqlNode(new SqlText(strSQL));
            }
            return null;
        }
        public string GetFullName()
        {
            // Empty unless there is a table and a scope with at least one filter.
            if (GetTable() == null || subqueryScope == null || subqueryScope.Filters.GetNodes().Count() == 0)
            {
                return string.Empty;
            }
            else
            {
                return GetTable().NombreCompleto;
            }
        }
        internal string GetShortName()
        {
            string fullName = GetFullName();
            // Keeps the last dot-separated part, for example "dbo.Sales" gives "Sales"; an empty
            // full name stays empty.
            return fullName.Split('.').Last();

        }
        public string GetOwnerName()
        {
            // A declared table without a SELECT of its own takes the owner name from its source.
            if (GetDeclaredTable() != null && GetSelectStatement() == null)
            {
                return GetDeclaredTable().Source.GetOwnerName();
            }
            else
            {
                return GetFullName();
            }
        }
        internal override IEnumerable<ScriptNode> GetChildNodes()
        {
            var nodes = new ScriptNode[] { GetTable(), selectStatement, insertColumns, subqueryScope };
            // Drops unset fields, so the list holds only the nodes this reference was built with.
            return nodes.Where(C => C != null).ToList();
        }

        public override ICatalogo Catalogo()
        {
            if (selectStatement != null)
            {
                return selectStatement.Catalogo();
            }
            return null;
        }

        internal DeclareTableStm GetDeclaredTable()
        {
            // Looks up the quoted upper-case table name among the declarations held in Context.
            if (GetTable() != null && Context.GetDeclaredTables().ContainsKey(GetTable().GetQuotedUpperName()))
            {
                return Context.GetDeclaredTables()[GetTable().GetQuotedUpperName()];
            }
            return null;
        }

        internal override string ToSql(QueryContext c)
        {
            StringBuilder strSQL = new StringBuilder();
            // DISTINCT is omitted inside subqueries even when the flag is set.
            if (distinct && !c.IsSubquery())
            {
                strSQL.Append(Strings.DISTINCT);
            }

            if (selectStatement != null)
            {
                strSQL.Append(selectStatement.RenderSql(c));
            }
            else if (insertColumns != null)
            {
                strSQL.Append(StringUtils.Format(Strings.CLAUSE_CHUNK_INSERT_INTO_S_COLUMNS_S, GetTable().NombreCompleto, string.Join(Strings.LIST_SEPARATOR, from H in insertColumns.GetColumns() select H.ToSql(c))));
                // The SELECT line with filters is added only when the scope has child nodes.
                if (subqueryScope != null && subqueryScope.Filters.GetChildNodes().Count() > 0)
                {
                    strSQL.AppendLine();
                    strSQL.AppendLine(Strings.SELECT + subqueryScope.Filters.RenderSql(c));
                }
            }
            else
            {
                // A plain table reference renders as its full name.
                strSQL.Append(GetTable().NombreCompleto);
            }
            return strSQL.ToString();

        }

    }
}
