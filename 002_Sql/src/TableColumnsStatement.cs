/*
 * Combines several sources from a column selection into one result, driven by the target's insert
 * mode and an optional subquery scope. Outside a subquery context ToSql writes a plain SELECT,
 * FROM and scope. In a subquery context it emits a composite: a header message, then either a
 * values clause (Distinct mode) or a chain of joins across the sources, then the scope's filters.
 * The constructor sets its own NamedTable definition from the primary-key columns.
 */
using System.Collections.Generic;
using System.Linq;
using System.Text;
using Sydadex.Sql;

internal sealed partial class TableColumnsStatement : SqlStm, IScriptLines {
    private readonly StatementTarget target;
    private readonly ColumnSelection selection;
    private readonly SubqueryScope scope;
    private NamedTable namedTable;
    public TableColumnsStatement(StatementTarget target, ColumnSelection selection, SubqueryScope scope) : base(InstructionType.Combine) {
        this.selection = selection;
        this.target = target;
        this.scope = scope;
        // Set during construction so GetQueryDefinition, and therefore GetChildNodes, sees a table
        // from the start.
        SetQueryDefinition(new NamedTable(EnumeratePrimaryKeyColumns()));
    }

    /// <summary>
    /// These hide the base GetQueryDefinition members. Calls made through the base type do not reach this field.
    /// </summary>
    public new NamedTable GetQueryDefinition() {
        return namedTable;
    }

    public new void SetQueryDefinition(NamedTable table) {
        namedTable = table;
    }

    internal CompositeStatement BuildStatements()
    {
        var statement = new CompositeStatement();
        // The Distinct path returns before the scope filters are added, so they appear only on the
        // join path.
        if (IsDistinct())
        {
            statement.Add(new NamedMessage(EnumerateHeader()));
            statement.Add(BuildValuesClause());
            return statement;
        }

        statement.Add(new NamedMessage(EnumerateHeader()));
        statement.Add(BuildKeyedClause());
        if (scope != null)
        {
            List<FilterItem> list = scope.filters.items;
            // Each filter is rendered separately with SQL() and passed on as its own string.
            statement.Add(new StringListClause((from t1 in list select t1.SQL()).ToList()));
        }
        return statement;
    }

    internal override string ToSql(QueryContext context)
    {
        var builder = new StringBuilder();
        if (context.IsSubquery())
        {
            return BuildStatements().SQL();
        }
        // An empty char array makes TrimEnd strip trailing white space, so no space is left after
        // SELECT when the target renders empty.
        builder.AppendLine(("SELECT " + target.ToSql(context)).TrimEnd(new char[0]));
        builder.AppendLine(selection.RenderFrom(context));
        if (scope != null)
        {
            builder.AppendLine(scope.ToSql(context));
        }
        return builder.ToString();
    }

    public IEnumerable<string> GetSourceNames()
    {
        return from t in selection.items
               select t.GetAlias();
    }

    private bool IsDistinct()
    {
        return target.GetInsertMode() == InsertMode.Distinct;
    }

    public IEnumerable<Column> GetKeyColumns()
    {
        // Key columns come only from the first source, keeping those with a PK mark; First throws
        // if the selection is empty.
        return selection.items.First().GetColumns().Where(t => t.TieneMarcaPK()).ToList();
    }

    public TableReference3 BuildValuesClause()
    {
        var builder = new StringBuilder();
        builder.AppendLine(Messages.cqf(-594366581));
        builder.AppendLine(string.Join(Messages.cqf(-594369062), EnumerateFooter()).Tabulado());
        builder.Append(')');
        return new TableReference3(builder.ToString(), Messages.cqf(-594369079));
    }

    public TableReference3 BuildKeyedClause()
    {
        var first = selection.items.First();
        // The first source opens the clause, using its custom header if it has one. Otherwise it
        // uses "SELECT <query>\nFROM " with the query SQL passed through TrimCrLf.
        var header = SqlFormattingHelper.HasCustomHeader(first) ? string.Format(SqlFormattingHelper.GetCustomHeader(first), new object[0]) : string.Format("SELECT {0}\nFROM ", first.Query.SQL().TrimCrLf());
        var clause = new TableReference3(header, first.GetAlias());
        // aliases accumulates the sources joined so far, so each later source's coalesce covers
        // all earlier ones; later entries are added upper-cased.
        var aliases = new List<string> { first.GetAlias().EncorchetaSiToca() };
        foreach (var current in selection.items.Skip(1))
        {
            IEnumerable<string> conditions;
            // In All mode each key column is LEFT JOINed against a coalesce over the earlier
            // aliases; otherwise it is INNER JOINed against the first source's alias. Example:
            // with sources A, B, C and key K, C's All-mode join coalesces the K column of A and B.
            if (target.GetInsertMode() == InsertMode.All)
            {
                conditions = from t in GetKeyColumns()
                             select string.Format("LEFT JOIN {0} ON {1} = {2}", BuildCoalesceExpression(aliases, t), current.GetAlias().EncorchetaSiToca(), t.GetAliasName().EncorchetaSiToca());
            }
            else
            {
                conditions = from t in GetKeyColumns()
                             select string.Format("INNER JOIN {0} ON {1} = {2}", first.GetAlias().EncorchetaSiToca(), current.GetAlias().EncorchetaSiToca(), t.GetAliasName().EncorchetaSiToca());
            }
            // With several key columns, the join strings for each column are joined by commas.
            var joined = string.Join(", ", conditions);
            if (SqlFormattingHelper.HasCustomHeader(current))
            {
                header = SqlFormattingHelper.GetCustomHeader(current) + " ON " + current.GetAlias().EncorchetaSiToca();
            }
            else
            {
                header = (Messages.cqf(-594366533) + Messages.cqf(-594366581) + current.Query.SQL().TrimCrLf() + Messages.cqf(-594369087) + current.GetAlias().EncorchetaSiToca()).Tabulado();
            }
            var assignment = new ExpressionAssignment(target.GetJoinModifier(), header, joined);
            clause.Assignments.Add(assignment);
            // Added only after this source's joins are built, so a source never appears in its own
            // coalesce.
            aliases.Add(current.GetAlias().ToUpperInvariant());
        }
        return clause;
    }

    private string BuildCoalesceExpression(IEnumerable<string> aliases, Column column)
    {
        var columnKey = column.GetAliasName();
        var parts = (from r in aliases
                     select string.Format("{0}.{1}", r.EncorchetaSiToca(), columnKey.EncorchetaSiToca())).ToList();
        // In Bottom1u100pc order the aliases are reversed, so the most recently joined source
        // comes first and wins the COALESCE.
        if (target.GetSortOrder() == SortOrder.Bottom1u100pc)
        {
            parts.Reverse();
        }

        // A column with a source expression gets it appended as the last fallback.
        if (column.HasSource())
        {
            parts.Add(column.GetSourceExpression().SQL());
        }

        // A single part is returned bare: one alias and no source expression give just
        // alias.column, without COALESCE.
        if (parts.Count == 1)
        {
            return parts.Single();
        }
        return string.Format("COALESCE({0})", string.Join(", ", parts));
    }

    internal override IEnumerable<ScriptNode> GetChildNodes()
    {
        return TrimNodesList(selection, GetQueryDefinition(), scope);
    }
}
