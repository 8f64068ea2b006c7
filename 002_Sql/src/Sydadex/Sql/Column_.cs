/*
 * Models one select-list column of a generated SQL query: an expression, an optional name, a kind
 * (normal or calculated), optional metadata and an optional owner prefix. The constructors set a
 * primary-key mark on the name when the expression refers to a primary-key column. PostInit checks
 * reference cycles and calculated-column use once the tree is built. ToSql and the Build* methods
 * then render the column in different forms, depending on whether the context is a subquery,
 * whether the owning select is already calculated, and which groups contain the column. The alias
 * comes from GetAliasName and is formatted by AliasEncorchetado, which most renderers share.
 */
using System;
using System.Linq;
using System.Collections.Generic;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Globalization;

namespace Sydadex.Sql
{
    public partial class Column : ScriptNode, ISydadexColumn
    {
        private bool deshumanizaBingoSql;
        private bool humanizaBingoSql;
        private readonly ColumnMetadata columnInfo;
        /// <summary>
        /// Set only by the owner constructor; when present, ToSql and BuildSelectExpression put the
        /// owner's SQL in front of the column.
        /// </summary>
        private readonly Owner tablePrefix;
        private ColumnKind kind;
        internal ColumnExpression expression;
        private ColumnName name;
        /// <summary>
        /// Re-entrancy flag for SetParent; true only while that column's references are being
        /// walked, so a cycle reaching it again is detected.
        /// </summary>
        private bool settingParent;

        internal Column(Owner owner, ColumnExpression columnExpression)
            : this(columnExpression, null, ColumnKind.Normal, null)
        {
            // Assigned after the chained constructor, so the primary-key check there runs without
            // a prefix.
            this.tablePrefix = owner;
        }

        internal Column(string columnName)
            : this(new ColumnName(columnName))
        {

        }

        internal Column(ColumnName columnName)
            : this(null, columnName)
        {

        }

        internal Column(ColumnExpression columnExpression, ColumnName columnName)
            : this(columnExpression, columnName, ColumnKind.Normal, null)
        {

        }

        /// <summary>
        /// Every other constructor ends here. When the expression is a reference to a primary-key
        /// column, a missing name is built from the referenced column's name, and the name's
        /// projection is flagged so TieneMarcaPK and ToSql can see it.
        /// </summary>
        internal Column(ColumnExpression columnExpression, ColumnName columnName, ColumnKind columnKind, ColumnMetadata metadata)
            : base()
        {
            this.DeshumanizaBingoSql = false;
            this.HumanizaBingoSql = false;
            this.name = columnName;
            this.kind = columnKind;
            this.expression = columnExpression;
            this.columnInfo = metadata;
            if (this.expression != null)
            {
                var reference = this.expression.GetColumnReference();
                if (reference != null && reference.IsPrimaryKey)
                {
                    if (columnName == null)
                    {
                        this.name = new ColumnName(new ColumnProjection(reference.GetName()));
                    }

                    this.name.GetProjection().PrimaryKeyMark = true;
                }
            }
        }

        internal bool IsMarked()
        {
            // True only when metadata exists and its Marked flag is set; a column without metadata
            // counts as unmarked.
            return !(this.columnInfo == null || !this.columnInfo.Marked);
        }

        public bool DeshumanizaBingoSql { get => deshumanizaBingoSql;
            set { this.deshumanizaBingoSql = value; } }
        public bool HumanizaBingoSql { get => humanizaBingoSql;
            set { this.humanizaBingoSql = value; } }

        internal TagHolder GetTagSource()
        {
            if (this.columnInfo != null)
            {
                return this.columnInfo.TagSource;
            }

            return null;
        }

        internal ValueExpression GetSourceInfo()
        {
            if (this.columnInfo != null)
            {
                return this.columnInfo.SourceInfo;
            }

            return null;
        }

        public Dictionary<string, object> Tags
        {
            get
            {
                // Without a tag source a new empty dictionary is returned on each call, so entries
                // added to it are not kept.
                if (this.GetTagSource() == null)
                {
                    return new Dictionary<string, object>();
                }

                return this.GetTagSource().GetTags();
            }
        }

        /// <summary>
        /// Query, IsCalculated, Alias, Expression and Formato are read-only in practice: each
        /// setter throws NotSupportedException.
        /// </summary>
        public ISydadexConsulta Query { get => this.GetSelect();
            set { throw new NotSupportedException(); } }

        public bool TieneMarcaPK()
        {
            if (this.name == null || !this.name.HasPrimaryKeyMark())
            {
                return false;
            }

            return true;
        }

        internal override string ToSql(QueryContext c)
        {
            // Outside a subquery, the expression SQL is formatted with a suffix that is non-empty
            // only for calculated columns, and a primary-key-marked name gets a leading marker.
            // With an owner prefix the result is formatted together with the prefix and the column
            // SQL is not used. Otherwise the separator and column SQL are appended unless the
            // column SQL equals the expression SQL, equals one fixed message string, or is empty;
            // e.g. expression "Amount" with name "Amount" is not repeated. Non-empty metadata SQL
            // is appended last.
            string columnSql;
            var expressionSql = this.expression.ToSql(c);
            var result = expressionSql;
            columnSql = this.BuildColumnSql(c);
            if (!c.IsSubquery())
            {
                result = StringUtils.Format(Messages.Get(-594370322), expressionSql, Conversions.ToString(Interaction.IIf(this.IsCalculated, Messages.Get(-594370533), string.Empty)));
                if (this.TieneMarcaPK())
                {
                    columnSql = Messages.Get(-594370552) + columnSql;
                }
            }

            if (this.tablePrefix != null)
            {
                result = string.Format(Messages.Get(-594366544), this.tablePrefix.ToSql(c), result);
            }
            else if (!(Operators.CompareString(expressionSql, columnSql, false) == 0 
                | Operators.CompareString(columnSql, Messages.Get(-594368160), false) == 0 
                | Operators.CompareString(columnSql, string.Empty, false) == 0))
            {
                result = result + Messages.Get(-594370560) + columnSql;
            }

            if (this.columnInfo != null)
            {
                string metadataSql = this.columnInfo.ToSql(c);
                if (!string.IsNullOrEmpty(metadataSql))
                {
                    result = result + Messages.Get(-594367989) + metadataSql;
                }
            }

            return result;
        }

        internal bool HasSource()
        {
            return !(this.GetSourceInfo() == null);
        }

        internal ColumnExpression GetSourceExpression()
        {
            if (this.GetSourceInfo() != null)
            {
                return this.GetSourceInfo().columnExpression;
            }

            return null;
        }

        /// <summary>
        /// Runs SetParent first so circular column references fail before the calculated-column
        /// check. A non-calculated column may not reference a calculated one.
        /// </summary>
        protected internal override void PostInit()
        {
            this.SetParent(null);
            ColumnReference reference;
            if (!this.IsCalculated)
            {
                foreach (var currentReference in this.GetColumnReferences())
                {
                    reference = currentReference;
                    if (reference.GetColumn() != null && reference.GetColumn().IsCalculated)
                    {
                        throw new QueryException(Messages.Get(-594370497));
                    }
                }
            }
        }

        internal ColumnProjection GetIdentifierExpression()
        {
            if (this.name != null)
            {
                return this.name.GetProjection();
            }

            return null;
        }

        /// <summary>
        /// Derived from the kind passed at construction; only ColumnKind.Calculated counts.
        /// </summary>
        public bool IsCalculated { get => this.kind == ColumnKind.Calculated;
            set { throw new NotSupportedException(); } }

        /// <summary>
        /// The slots are filled in a fixed order (name, expression, metadata, prefix), and any of
        /// them may be null before being passed to TrimNodesList.
        /// </summary>
        internal override IEnumerable<ScriptNode> GetChildNodes()
        {
            var s = this;
            var nodes = new object[4];
            nodes[0] = this.name;
            nodes[1] = this.expression;
            nodes[2] = this.columnInfo;
            nodes[3] = this.tablePrefix;
            return s.TrimNodesList(nodes);
        }

        /// <summary>
        /// For a calculated column, each referenced name must match exactly one query column alias,
        /// compared after ToUpperInvariant; zero matches and more than one match throw different
        /// QueryExceptions, the second naming the reference. For any other column, referencing a
        /// calculated column throws, with both aliases in the message.
        /// </summary>
        internal void ValidateCalculatedGrouping()
        {
            if (this.IsCalculated)
            {
                var select = this.GetSelect();
                var queryColumns = select.GetQueryDefinition().GetColumns();
                var references = this.GetColumnReferences();
                foreach (var currentReference in references)
                {
                    var reference = currentReference;

                    var matches = queryColumns.Where(col => Operators.CompareString(col.GetAliasName().ToUpperInvariant(), reference.GetName().ToUpperInvariant(), false) == 0).ToList();
                    if (matches.Count == 0)
                    {
                        throw new QueryException(Messages.Get(-594370456));
                    }

                    if (matches.Count > 1)
                    {
                        throw new QueryException(Messages.Get(-594370110) + reference.GetName());
                    }
                }

                return;
            }

            var fields = this.GetColumnReferences();
            foreach (var currentReference in fields)
            {
                var reference = currentReference;
                if (reference.GetColumn() != null && reference.GetColumn().IsCalculated)
                {
                    throw new QueryException(StringUtils.Format(Messages.Get(-594370075), 
                        this.GetAliasName(), reference.GetColumn().GetAliasName()));
                }
            }
        }

        /// <summary>
        /// Collects the clauses of every predicate on every reference in the expression, removes
        /// exact duplicate strings, and joins them with a fixed separator; an expression without
        /// references yields an empty string.
        /// </summary>
        internal string JoinDependencies(QueryContext c)
        {
            var clauses = this.expression.GetReferences()
                .SelectMany(v => v.GetPredicates())
                .SelectMany(tf => tf.GetClauses(c));
            return string.Join(Messages.Get(-594366992), clauses.Distinct());
        }

        internal string BuildSelectExpression(QueryContext c)
        {
            var expressionSql = this.expression.ToSql(c);
            var prefix = string.Empty;
            if (this.tablePrefix != null)
            {
                prefix = this.tablePrefix.ToSql(c) + Messages.Get(-594367430);
            }

            // A nameless column is emitted as a bare expression, with no alias part.
            if (this.name == null)
            {
                return prefix + expressionSql;
            }

            return prefix + string.Format(Messages.Get(-594367097), expressionSql, AliasEncorchetado());
        }

        /// <summary>
        /// In a subquery the formatted alias is used. Otherwise the name's projection SQL is used
        /// when it exists, and only then the alias passed to EncorchetaSiToca, always with the SQL
        /// Server dialect rather than the column's own dialect.
        /// </summary>
        internal string BuildColumnSql(QueryContext c)
        {
            if (c.IsSubquery())
            {
                return AliasEncorchetado();
            }

            if (this.GetIdentifierExpression() != null)
            {
                return this.GetIdentifierExpression().ToSql(c);
            }

            return ExtensionesDeString.EncorchetaSiToca(this.GetAliasName(), SqlDialect.SQLServer);
        }

        public string AliasEncorchetado()
        {
            // A named projection's SQL takes precedence over any alias formatting.
            if (this.GetIdentifierExpression() != null)
            {
                return this.GetIdentifierExpression().SQL();
            }

            var alias = this.GetAliasName();
            // In Postgres an alias that is not all lower case goes through a dedicated format:
            // "Total" differs from "total" and takes this branch, while "total" falls through to
            // EncorchetaSiToca.
            if (this.GetDialect() == SqlDialect.Postgres 
                && Operators.CompareString(alias.ToLowerInvariant(), alias, false) != 0)
            {
                return string.Format(Messages.Get(-594370232), alias);
            }

            return ExtensionesDeString.EncorchetaSiToca(alias, this.GetDialect());
        }

        /// <summary>
        /// Resolution order: explicit name, then the last name part of a plain column reference
        /// (for parts "t" and "price" that is "price"), then empty when there is no select or it
        /// wraps another query. Otherwise a fixed prefix is followed by the column's 1-based
        /// position among its table's columns, so index 2 gives the prefix followed by "3". This
        /// last step casts the owner node's grandparent to NamedTable.
        /// </summary>
        internal string GetAliasName()
        {
            if (this.name != null)
            {
                return this.name.GetName();
            }

            if (this.expression.IsColumn())
            {
                return Enumerable.Last<string>(this.expression.GetColumnReference().GetNameParts());
            }

            if (this.GetSelect() == null)
            {
                return string.Empty;
            }

            if (this.GetSelect().wrappedQuery != null)
            {
                return string.Empty;
            }

            var table = (NamedTable)this.GetOwnerNode().GetParentNode().GetParentNode();
            var prefix = Messages.Get(-594370236);
            int index = Enumerable.ToList<Column>(table.GetColumns()).IndexOf(this);
            var position = Conversions.ToDouble(index.ToString().Trim()) + 1d;
            return prefix + position.ToString(CultureInfo.InvariantCulture);
        }

        internal int GetOrdinal()
        {
            // Returns the 1-based position in the query definition; a column not in the list
            // yields 0, since IndexOf returns -1.
            return checked(this.GetSelect().GetQueryDefinition().GetColumns().ToList().IndexOf(this) + 1);
        }

        /// <summary>
        /// Calculated or dynamic columns are never dimensions. Otherwise every enumerated dimension
        /// must itself be one, and a column with none counts as a dimension.
        /// </summary>
        public bool EsDimension()
        {
            if (this.IsCalculated | this.HasDynamicExpression())
            {
                return false;
            }

            foreach (var dimension in this.EnumerateDimensions())
            {
                if (!dimension.EsDimension())
                {
                    return false;
                }
            }

            return true;
        }

        internal bool HasDynamicExpression()
        {
            return this.expression.IsDynamic();
        }

        /// <summary>
        /// Excludes aggregates and expressions containing any Projection node, on top of the
        /// EsDimension rules.
        /// </summary>
        internal bool IsSimpleDimension()
        {
            if (!this.EsDimension() || this.expression.IsAggregate() || this.HasNestedDimensions())
            {
                return false;
            }

            return true;
        }

        internal bool HasNestedDimensions()
        {
            return Enumerable.Count<ScriptNode>(this.expression.FindNodes(typeof(Projection))) > 0;
        }

        internal bool HasNoTables()
        {
            return Enumerable.Count<TableReference>(this.expression.TableReferences()) == 0;
        }

        /// <summary>
        /// Requires every table reference to be a time table; TrueForAll returns true for an empty
        /// list, so a dimension with no table references also qualifies.
        /// </summary>
        public bool EsDimensionTiempo()
        {
            if (!this.EsDimension())
            {
                return false;
            }

            return Enumerable.ToList<TableReference>(this.expression.TableReferences())
                .TrueForAll(t => t.IsTime());
        }

        internal bool IsSingleTableOrigin()
        {
            // The count includes predicate sources from GetTableReferences, not only tables named
            // directly in the expression.
            if (!this.expression.IsSimple() || Enumerable.Count(this.GetTableReferences()) != 1)
                return false;
            return true;
        }

        /// <summary>
        /// The list is the expression's table references followed by every predicate source;
        /// duplicates are not removed here.
        /// </summary>
        internal IEnumerable<TableReference> GetTableReferences()
        {
            var references = Enumerable.ToList<TableReference>(this.expression.TableReferences());
            references.AddRange(this.expression.GetPredicates()
                .SelectMany(tf => tf.GetSources()));

            return references;
        }

        /// <summary>
        /// Combines the distinct Tabla values of all table references with each predicate's
        /// distinct tables; the combined list can repeat tables, which SelectItem.DistinctTables
        /// receives.
        /// </summary>
        public IEnumerable<ITabla> Tablas()
        {
            var tables = Enumerable.ToList<ITabla>(this.GetTableReferences()
                .Select(t => t.Tabla).Distinct());
            tables.AddRange(this.expression.GetPredicates()
                .SelectMany(tf => tf.GetDistinctTables()));
            return SelectItem.DistinctTables(tables);
        }

        /// <summary>
        /// Renders only the expression, in a fresh context with SqlOptions.None, so no alias,
        /// prefix, primary-key marker or metadata is added.
        /// </summary>
        public string CodigoBingoSql()
        {
            var columnExpression = this.expression;
            var c = new QueryContext();
            c.SetMode(SqlOptions.None);
            return columnExpression.ToSql(c);
        }

        internal bool IsOnlyFromTable(ITabla table)
        {
            return Enumerable.ToList(this.expression.TableReferences())
                .TrueForAll(s => this.GetSelect().AddJoinPair(table, s.Tabla));
        }

        /// <summary>
        /// Walks every column referenced by this one and recurses with the top-level column as
        /// root. A column reached again while its own walk is active, or the root reached from one
        /// of its descendants, means a circular reference and throws with the alias. The finally
        /// block clears the flag even when a nested call throws, so a later call does not report a
        /// false cycle.
        /// </summary>
        private void SetParent(Column root)
        {
            if (root == this || this.settingParent)
            {
                throw new QueryException(Messages.Get(-594370189) + this.GetAliasName());
            }

            this.settingParent = true;
            try
            {
            var referencedColumns = this.GetColumnReferences().Where(expr => expr.GetColumn() != null)
                .Select(baseExpr => baseExpr.GetColumn()).ToList();

            referencedColumns.ForEach(s => 
            {
                Column column = s;
                Column parent;
                if (root == null)
                {
                    parent = this;
                }
                else
                {
                    parent = root;
                }
                column.SetParent(parent);
            });
            }
            finally
            {
                this.settingParent = false;
            }
        }

        /// <summary>
        /// Before the owning select is calculated, the raw expression is returned. After that,
        /// grouping is validated first, so invalid references throw before any SQL is built, and
        /// the dimension form is returned; that form does not use the context c.
        /// </summary>
        internal string BuildValueSql(QueryContext c)
        {
            if (!this.GetSelect().YaCalculada)
            {
                return this.expression.ToSql(c);
            }

            this.ValidateCalculatedGrouping();
            return this.BuildDimensionSql();
        }

        /// <summary>
        /// A non-dimension returns its expression SQL. For a dimension, one formatted piece is
        /// built for each group containing this column, combining the group name with the alias. A
        /// single piece is returned as is; otherwise, including when there are none, the pieces are
        /// joined and wrapped in an outer format.
        /// </summary>
        internal string BuildDimensionSql()
        {
            // The alias goes through Desencorcheta and then EncorchetaSiToca with the column's
            // dialect before use.
            var quotedAlias = ExtensionesDeString.EncorchetaSiToca(
                ExtensionesDeString.Desencorcheta(this.AliasEncorchetado(), this.GetDialect()), this.GetDialect());

            IEnumerable<SelectItem> groups = this.GetSelect().GetGroups();
            if (!this.EsDimension())
            {
                return this.expression.SQL();
            }

            var comparedDetails = Enumerable.ToList(Enumerable.Select(Enumerable.Where(groups, d => d.Columns.Contains(this))
                , d => string.Format(Messages.Get(-594367396), d.GetName(), quotedAlias)));

            if (comparedDetails.Count == 1) 
            {
                return Enumerable.Single(comparedDetails);
            }

            var joined = string.Join(Messages.Get(-594367089), comparedDetails);
            return string.Format(Messages.Get(-594368837), joined);
        }

        /// <summary>
        /// Returns null when no earlier group contains this column. With one match, the current
        /// group's name, the alias and that piece fill one format; with several, the pieces are
        /// joined and a different format is used. The details sequence is lazy and is enumerated
        /// again by Count, Single and Join.
        /// </summary>
        internal string BuildAggregateSql(SelectItem group, IEnumerable<SelectItem> previousGroups)
        {
            var quotedName = ExtensionesDeString.EncorchetaSiToca(
                ExtensionesDeString.Desencorcheta(this.AliasEncorchetado(), this.GetDialect()), this.GetDialect());
            IEnumerable<string> details = Enumerable.Select(Enumerable.Where(previousGroups
                , detail => detail.Columns.Contains(this))
                , detail => string.Format(Messages.Get(-594367396), detail.GetName(), quotedName));
            if (Enumerable.Count(details) == 0)
            {
                return null;
            }

            if (Enumerable.Count(details) == 1)
            {
                return string.Format(Messages.Get(-594368849)
                    , group.GetName(), quotedName, Enumerable.Single(details));
            }

            var joined = string.Join(Messages.Get(-594367089), details);
            return string.Format(Messages.Get(-594368803)
                , group.GetName(), quotedName, joined);
        }

        /// <summary>
        /// A dimension is written as the given prefix with its alias. Other columns use their value
        /// SQL, built in a new default context, followed by the alias.
        /// </summary>
        internal string BuildAliasedSql(string prefix)
        {
            var context = new QueryContext();
            if (this.EsDimension())
            {
                return StringUtils.Format(Messages.Get(-594367396), prefix, this.AliasEncorchetado());
            }

            return StringUtils.Format(Messages.Get(-594367097), this.BuildValueSql(context), 
                this.AliasEncorchetado());
        }

        internal string GetReferenceSql()
        {
            // Calculated columns are referenced by their full SQL; all others by their formatted
            // alias.
            if (!this.IsCalculated)
            {
                return this.AliasEncorchetado();
            }

            return this.SQL();
        }

        internal string BuildSql(QueryContext c)
        {
            return this.BuildValueSql(c);
        }

        internal bool HasAllColumns()
        {
            return this.expression.HasAllColumns();
        }

        public string Alias { get => this.GetAliasName();
            set { throw new NotSupportedException(); } }

        public IExpression Expression { get => this.expression;
            set { throw new NotSupportedException(); } }

        public string Formato { get => null;
            set { throw new NotSupportedException(); } }
    }
}
