/*
 * Renders a column list either straight from a composite predicate or from the source names of a
 * column constraint. In a subquery context each name is qualified using the enclosing Merge's join
 * alias and the resolved table name, then aliased with AS. Otherwise each name is prefixed with
 * the table name. GetDistinctNames must resolve exactly one table when a constraint is used.
 */
using System.Collections.Generic;
using System.Linq;
using Sydadex.Sql;

internal sealed class ValuesNode : Sydadex.Sql.ScriptNode {
    private readonly CompositePredicate predicate;
    private readonly ColumnConstraint constraint;
    public ValuesNode(CompositePredicate predicate) {
        this.predicate = predicate;
    }

    public ValuesNode(ColumnConstraint constraint) {
        this.constraint = constraint;
    }

    internal override string ToSql(QueryContext context) {
        if (predicate != null) {
            // A predicate takes precedence and the constraint is not consulted.
            return predicate.ToSql(context);
        }

        if (context.IsSubquery()) {
            // Each source name t becomes the Merge join alias, a dot, the first distinct name,
            // then AS t, all bracketed for the current SQL dialect.
            return string.Join(", ", from t in SourceNames()
                                     select string.Format("{0}.{1} AS {2}", GetAliasSettings().NombreAlias.EncorchetaSiToca(GetSqlDialect()), GetDistinctNames().First().EncorchetaSiToca(GetSqlDialect()), t.EncorchetaSiToca(GetSqlDialect())));
        }

        return string.Join(", ", SourceNames().Select(t => string.Format("{0}.{1}", GetDistinctNames().First().EncorchetaSiToca(), t.EncorchetaSiToca())));
    }

    internal IEnumerable<string> SourceNames()
    {
        if (constraint != null)
        {
            return from t in constraint.items select t.GetSourceName();
        }
        return new string[0];
    }

    internal IEnumerable<string> OptionalSourceNames()
    {
        if (constraint != null)
        {
            return from t in constraint.items select t.GetSourceName();
        }
        // With no constraint this returns null while SourceNames returns an empty sequence, so
        // callers can tell "no constraint" apart from "no columns".
        return null;
    }

    public JoinTypeNode GetAliasSettings()
    {
        var merge = (Merge)FindAncestor(typeof(Merge));
        return merge.Join;
    }

    public IEnumerable<string> GetDistinctNames()
    {
        if (predicate != null)
        {
            var iterator = from t in predicate.GetColumnMappings()
                           where t.HasTableName()
                           select t.GetTableNames().First();
            return iterator.ToList();
        }

        // Pairs each item with its table name, drops null names and removes duplicates. Example:
        // items on T, T and none give just T.
        var list = (from t in constraint.items
                    select new EquatablePair<ColumnProjection, string>(t, t.GetTableName()) into pair
                    where pair.GetSecond() != null
                    select pair.GetSecond()).Distinct().ToList();
        if (list.Count == 0)
        {
            // With no table names at all, it falls back to the alias of the parent select's first
            // table.
            return new[]
                       {
                           GetParentSelect().emz.Tables().First().NombreAlias
                       };
        }

        if (list.Count == 1)
        {
            return list;
        }
        // Two or more distinct tables are ambiguous and throw.
        throw new QueryException("No se encontró tabla para selector");
    }

    internal override IEnumerable<ScriptNode> GetChildNodes()
    {
        return TrimNodesList(predicate, constraint);
    }

}
