/*
 * Builds a Compare statement between a target table and a source table reference, matched on the
 * source's primary key columns. RenderStatements rejects a source with no key columns and then
 * branches on the context mode. In subquery (Filtrado) mode it emits the lines of each DML
 * sequence, followed by one composite statement. That statement is made of a table definition, a
 * compare query joined on the keys and a where clause over the non-key column differences. In any
 * other mode it emits a single text holding the target header and the source SQL. Key and column
 * names are re-read from Source() on every call, so replacing the source through Source(value)
 * changes all later output.
 */
#pragma warning disable 219
using System.Linq;
using Sydadex.Sql;

internal sealed partial class ComparisonStatement : SqlStm, IDmlSequence
{

    private readonly TableIdentifier target;
    private readonly FilterNode filter;
    /// <summary>
    /// Can be replaced after construction through Source(value); every key, column and query lookup
    /// in this class reads it.
    /// </summary>
    private TableReference2 source;
    private TextNotice annotation;
    public ComparisonStatement(TableIdentifier targetTable, FilterNode filterNode, TableReference2 sourceTable) : base(InstructionType.Compare, targetTable)
    {
        target = targetTable;
        filter = filterNode;
        Source(sourceTable);
    }

    #region "Propiedades de la clase"
    public TableReference2 Source()
    {
        return source;
    }
    public void Source(TableReference2 value)
    {
        source = value;
    }
    #endregion

    #region "Overrides de ScriptNode"
    internal override global::System.Collections.Generic.IEnumerable<string> RenderStatements(QueryContext context)
    {
        // BuildTableDefinition calls First() on the keys, and the join and header depend on them,
        // so an empty key set is rejected here with a SydadexException before anything is
        // rendered.
        if (KeyNames().Count() == 0)
        {
            throw new SydadexException(Messages.GetString(-594363724));
        }

        if (context.IsSubquery())
        {
            global::System.Collections.Generic.List<string> lines = new global::System.Collections.Generic.List<string>();
            // DML sequence lines come first, in the order GetDmlSequences yields them, and the
            // composite statement is always the last entry.
            lines.AddRange(GetDmlSequences().SelectMany(ExpandSequence));
            CompositeStatement statement = new CompositeStatement();
            statement.Add(new NamedMessage(GenerateLines()));
            statement.Add(BuildCompareQuery());
            // BuildWhereClause returns null when every column is a key, so the third part added
            // can be null.
            statement.Add(BuildWhereClause());
            lines.Add(statement.SQL());
            return lines;
        }
        else
        {
            global::System.Text.StringBuilder builder = new global::System.Text.StringBuilder();
            // With a filter, the header format takes both the target and the filter SQL; without
            // one, it takes only the target.
            if (filter.HasFilter())
            {
                builder.AppendLine(string.Format(Messages.GetString(-594363657), target.Render(context), filter.ToSql(context)));
            }
            else
            {
                builder.AppendLine(string.Format(Messages.GetString(-594363879), target.Render(context)));
            }
            builder.AppendLine(Source().RenderSql(context));
            return new[] { builder.ToString() };
        }
    }
    #endregion

    #region "Metodos internos para la construcción de la sentencia"
    /// <summary>
    /// Names the source's query with the source's short name and returns it as a one-element
    /// sequence, or an empty array when the source creates no query.
    /// </summary>
    private global::System.Collections.Generic.IEnumerable<SqlNode> GetSourceQueries()
    {
        SqlNode query = Source().CreateSqlQuery();
        if (query != null)
        {
            query.Nombre = Source().GetShortName();
            return new[] { query };
        }
        else
        {
            return new SqlNode[0];
        }
    }
    internal TableReference3 BuildCompareQuery()
    {
        string condition;
        TableReference3 query;
        string sourceSql;
        // A custom source from SqlFormattingHelper takes precedence; otherwise the source SQL is
        // indented and placed in a message format.
        if (SqlFormattingHelper.HasCustomSource(this))
        {
            sourceSql = SqlFormattingHelper.GetCustomSource(this);
        }
        else
        {
            sourceSql = string.Format(Messages.GetString(-594363889), Messages.GetString(-594366533), Source().SQL().Tabulado());
        }
        query = new TableReference3(sourceSql, Messages.GetString(-594363746));

        // One FormatKeyJoin per key, joined by a separator; for example, keys Id and Code give two
        // key comparisons joined into one condition.
        string joinCondition = string.Join(Messages.GetString(-594366992), KeyNames().Select(FormatKeyJoin));

        condition = target.SQL();
        // The filter SQL is merged with the target SQL and collapsed to one line before it is used
        // in the assignment.
        if (filter.HasFilter())
        {
            condition = string.Format(Messages.GetString(-594363843), condition, filter.GetFilter().SQL()).EnUnaLinea();
        }
        ExpressionAssignment assignment = new ExpressionAssignment(Messages.GetString(-594369997), condition + Messages.GetString(-594367989) + Messages.GetString(-594369178), joinCondition);

        query.Assignments.Add(assignment);
        return query;
    }
    #endregion

    #region "Metodos internos para la generación de las líneas"
    public global::System.Collections.Generic.IEnumerable<string> GenerateLines()
    {
        yield return BuildTableDefinition();
    }
    /// <summary>
    /// For source columns Id, Name and Price with key Id, this produces a header line, two lines
    /// for Id (one per alias), two difference lines for Name and Price, and a closing line.
    /// </summary>
    private string BuildTableDefinition()
    {
        global::System.Text.StringBuilder builder = new global::System.Text.StringBuilder(Messages.GetString(-594367370));

        builder.AppendLine();
        // Only the first key column is used for the two alias lines; any other keys of a composite
        // key appear neither here nor among the difference lines.
        builder.AppendLine(string.Format(Messages.GetString(-594363823), Messages.GetString(-594369178), KeyNames().First().EncorchetaSiToca()).Tabulado());
        builder.AppendLine(string.Format(Messages.GetString(-594363804), Messages.GetString(-594363746), KeyNames().First().EncorchetaSiToca()).Tabulado());
        foreach (string column in NonKeyColumnNames())
        {
            // Uses the same format and aliases as FormatColumnDifference, so these lines match the
            // where clause built by BuildWhereClause.
            string difference = string.Format(Messages.GetString(-594363465), Messages.GetString(-594369178), Messages.GetString(-594363746), column.EncorchetaSiToca());
            builder.AppendLine(string.Format(Messages.GetString(-594363643), difference, column).Tabulado());
        }
        builder.AppendLine(Messages.GetString(-594363558));
        return builder.ToString();
    }

    /// <summary>
    /// Returns null when all columns are keys; otherwise it returns a single string that joins one
    /// difference expression per non-key column.
    /// </summary>
    public StringListClause BuildWhereClause()
    {
        global::System.Collections.Generic.IEnumerable<string> differences = NonKeyColumnNames().Select(FormatColumnDifference);
        if (differences.Count() == 0)
        {
            return null;
        }
        return new StringListClause(new[]
            {
                string.Join(Messages.GetString(-594363574), differences)
            });
    }

    #endregion

    #region "Metodos para el calculo de las claves usadas en las sentencias"
    private global::System.Collections.Generic.IEnumerable<string> ColumnNames()
    {
        // Uses alias names, deduplicated, so two columns that share an alias count once.
        return Source().GetColumns().Select(GetAlias).Distinct().ToList();
    }

    private global::System.Collections.Generic.IEnumerable<string> KeyNames()
    {
        return Source().GetPrimaryKeyNames();
    }

    private global::System.Collections.Generic.IEnumerable<string> NonKeyColumnNames()
    {
        // IsNotKey calls KeyNames for each column, so the source's primary key names are fetched
        // once per column checked.
        return ColumnNames().Where(IsNotKey).ToList();
    }
    #endregion

    #region "Metodos privados para la especificación de ScriptNode"
    internal override global::System.Collections.Generic.IEnumerable<ScriptNode> GetChildNodes()
    {
        return this.TrimNodesList(target,
        filter,
        Source());
    }
    #endregion

    #region "Metodos publicos de SqlStm"
    /// <summary>
    /// Each read while the source is distinct replaces the stored notice with a new flagged one.
    /// Otherwise it returns the last notice built, or null if none was ever built. Assigning
    /// through the setter always throws.
    /// </summary>
    public new TextNotice Annotation
    {
        get
        {
            if (Source().distinct)
            {
                annotation = new TextNotice(Messages.GetString(-594363583))
                {
                    IsFlagged = true
                };
            }
            return annotation;
        }
        set
        {
            throw new global::System.NotSupportedException();
        }
    }

    /// <summary>
    /// Throws NotSupportedException when the source has no select statement; GetSelectStatement is
    /// called twice on the success path.
    /// </summary>
    public Sydadex.Sql.SelectStm SourceSelect()
    {
        if (Source().GetSelectStatement() != null)
        {
            return Source().GetSelectStatement();
        }
        else
        {
            throw new global::System.NotSupportedException();
        }
    }

    #region "Implementación de la interfaz IDmlSequence"
    /// <summary>
    /// Obtiene las claves de las columnas de la tabla destino de la sentencia Compare.
    /// </summary>
    /// <returns>Colección de claves de las columnas.</returns>
    global::System.Collections.Generic.IEnumerable<string> IDmlSequence.GetKeyColumns()
    {
        return KeyNames();
    }
    #endregion

    private static global::System.Collections.Generic.IEnumerable<string> ExpandSequence(IDmlSequence sequence)
    {
        return SqlFormattingHelper.GetSequenceLines(sequence);
    }
    #endregion

    /// <summary>
    /// Formats a key equality between the same two aliases used in BuildTableDefinition and
    /// BuildCompareQuery.
    /// </summary>
    private static string FormatKeyJoin(string column)
    {
        return string.Format(Messages.GetString(-594369437), Messages.GetString(-594369178), Messages.GetString(-594363746), column.EncorchetaSiToca());
    }
    private static string FormatColumnDifference(string column)
    {
        return string.Format(Messages.GetString(-594363465), Messages.GetString(-594369178), Messages.GetString(-594363746), column.EncorchetaSiToca());
    }
    private static string GetAlias(Column column)
    {
        return column.GetAliasName();
    }
    /// <summary>
    /// Membership is an exact string match against the current key names.
    /// </summary>
    private bool IsNotKey(string column)
    {
        return !KeyNames().Contains(column);
    }
}
