/*
 * Renders a DML statement block headed by its target entity, with an optional alias and group
 * clause, and splits the entity's dotted name into parts. Outside a subquery, ToSql renders the
 * block directly. In a subquery it hands over to RenderWithLog, which adds the logger's entries,
 * prologue and epilogue around the statement body. The logger comes from the group clause when
 * there is one and otherwise from the context's default, and the same logger is passed into the
 * statement's BuildScript.
 */
using System.Linq;
using System.Collections.Generic;
using System.Text;
using Sydadex.Sql;

internal sealed class DmlStatementNode : ScriptNode
{
    internal readonly IdentifierNode entity;
    private readonly DMLStm statement;
    internal readonly FromSelectNode targetAlias;
    private readonly GroupClause groupClause;

    public DmlStatementNode(IdentifierNode entity, FromSelectNode targetAlias, DMLStm statement, GroupClause groupClause)
    {
        this.entity = entity;
        this.statement = statement;
        this.targetAlias = targetAlias;
        this.groupClause = groupClause;
    }

    /// <summary>
    /// Prefers the group clause's logger; a node without a group clause falls back to the context's
    /// default logger.
    /// </summary>
    public Logger GetLogger()
    {
        if (this.groupClause != null)
        {
            return this.groupClause.GetLogger();
        }
        return Context.FindDefaultLogger();
    }

    internal override IEnumerable<ScriptNode> GetChildNodes()
    {
        return base.TrimNodesList(new object[]
        {
            this.entity, this.targetAlias, this.statement, this.groupClause
        });
    }

    public static string RenderWithLog(DmlStatementNode node, QueryContext c)
    {
        StringBuilder stringBuilder = new StringBuilder();
        // Starts from the qualified name, which keeps at most the parent and short parts, not the
        // full name that ToSql writes.
        stringBuilder.Append(node.GetQualifiedName());
        if (node.targetAlias != null)
        {
            stringBuilder.Append(string.Format(Messages.cqf(-594366561), node.targetAlias.ToSql(c)));
        }
        stringBuilder.AppendLine(Messages.cqf(-594350981));
        stringBuilder.AppendLine(Messages.cqf(-594366699));
        stringBuilder.AppendLine();
        Logger logger = node.GetLogger();
        GroupClause groupClause = node.groupClause;
        if (logger != null)
        {
            // The full name is cut to its first 100 characters for this heading line.
            stringBuilder.AppendLine(string.Format(Messages.cqf(-594350991), node.GetFullName().Left(100)).Tabulado());
            foreach (SourceNode campo in logger.GetEntries())
            {
                // Pairs each log entry with the group-clause expression at the same position. A
                // missing position gives null; without a group clause no pairs are written.
                if (groupClause == null)
                {
                    continue;
                }
                // IndexOf re-lists the entries on each pass and finds the first equal one, so
                // duplicate entries all pair with the expression at that first position.
                ColumnExpression expression = groupClause.GetExpressions().ElementAtOrDefault(logger.GetEntries().ToList<SourceNode>().IndexOf(campo));
                stringBuilder.AppendLine(string.Format(Messages.cqf(-594350714), campo.ToSql(c), expression.ToSql(c)).Tabulado());
            }
            if (logger.prologue != null)
            {
                stringBuilder.AppendLine(logger.prologue.Body.ToSql(c).Tabulado().AgregarCrLf());
            }
        }
        else if (groupClause != null && !groupClause.bon)
        {
            // Without a logger, a group clause whose bon flag is false stops the rendering with a
            // QueryException naming the clause.
            throw new QueryException(string.Format(Messages.cqf(-594350680), groupClause.GetName()));
        }
        // The body is built with the same logger, which is null here when none was found.
        stringBuilder.AppendLine(node.statement.BuildScript(c, logger).TrimCrLf().TabuladoTalCual());
        if (logger != null && logger.epilogue != null)
        {
            stringBuilder.AppendLine(logger.epilogue.Body.ToSql(c).Tabulado().AgregarCrLf().AgregarCrLfAlInicio());
        }
        stringBuilder.AppendLine();
        stringBuilder.AppendLine(Messages.cqf(-594366719));
        return stringBuilder.ToString();
    }

    internal override string ToSql(QueryContext c)
    {
        // In a subquery the log-aware rendering replaces this one entirely.
        if (c.IsSubquery())
        {
            return DmlStatementNode.RenderWithLog(this, c);
        }
        StringBuilder stringBuilder = new StringBuilder();
        stringBuilder.Append(this.GetFullName());
        if (this.targetAlias != null)
        {
            stringBuilder.Append(string.Format(Messages.cqf(-594366561), this.targetAlias.ToSql(c)));
        }
        if (this.groupClause != null)
        {
            // Outside a subquery the group clause is written inline after the name instead of as
            // paired log entries.
            stringBuilder.Append(Messages.cqf(-594367989) + this.groupClause.ToSql(c));
        }
        stringBuilder.AppendLine(Messages.cqf(-594350981));
        stringBuilder.AppendLine(Messages.cqf(-594366699));
        stringBuilder.AppendLine();
        stringBuilder.AppendLine(this.statement.BuildScript(c, this.GetLogger()).TrimCrLf().TabuladoTalCual());
        stringBuilder.AppendLine();
        stringBuilder.AppendLine(Messages.cqf(-594366719));
        return stringBuilder.ToString();
    }

    public string GetShortName()
    {
        return (from x in this.GetFullName().Split('.')
                select x).Last<string>();
    }

    public string GetFullName()
    {
        return this.entity.NombreCompleto;
    }

    /// <summary>
    /// True only for three or more dot-separated parts, such as "a.b.c" but not "b.c".
    /// </summary>
    public bool HasMultiPartName()
    {
        return (from x in this.GetFullName().Split('.')
                select x).Count<string>() > 2;
    }

    public string GetSchemaName()
    {
        string result;
        if (this.HasMultiPartName())
        {
            // Takes the third part from the end, so "a.b.c" and "w.a.b.c" both give "a"; names
            // with fewer than three parts give an empty string.
            result = (from x in this.GetFullName().Split('.')
                      select x).Reverse<string>().ElementAt(2);
        }
        else
        {
            result = string.Empty;
        }
        return result;
    }

    public string GetParentName()
    {
        string result;
        if ((from x in this.GetFullName().Split('.')
             select x).Count<string>() != 1)
        {
            // Takes the second part from the end, so "a.b.c" and "b.c" both give "b"; a
            // single-part name gives an empty string.
            result = (from x in this.GetFullName().Split('.')
                      select x).Reverse<string>().ElementAt(1);
        }
        else
        {
            result = string.Empty;
        }
        return result;
    }

    public string GetQualifiedName()
    {
        string result;
        if (this.HasMultiPartName())
        {
            // Multi-part names keep only the parent and short name, so "a.b.c" formats "b" and
            // "c"; shorter names pass through unchanged.
            result = string.Format(Messages.cqf(-594367396), this.GetParentName(), this.GetShortName());
        }
        else
        {
            result = this.GetFullName();
        }
        return result;
    }
}
