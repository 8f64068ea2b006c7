/*
 * Builds InstructionType.If nodes from a predicate, a then-branch and an optional else-branch, and
 * renders them as SQL text. With an else-branch it uses a multi-line template; without one it uses
 * a single format string.
 */
using System;
using System.Collections.Generic;
using System.Text;
using Sydadex.Sql;

internal sealed class ColumnAssignNode : DMLStm
{
    private CompositePredicate condition;
    private ScriptNode thenNode;
    private ScriptNode elseNode;

    /// <summary>
    /// Leaves elseNode null, so ToSql takes the single-format path.
    /// </summary>
    public ColumnAssignNode(CompositePredicate condition, ScriptNode thenNode) : this(condition, thenNode, null)
    {
    }

    public ColumnAssignNode(CompositePredicate condition, ScriptNode thenNode, ScriptNode elseNode) : base(InstructionType.If)
    {
        this.condition = condition;
        this.thenNode = thenNode;
        this.elseNode = elseNode;
    }

    internal override string ToSql(QueryContext context)
    {
        StringBuilder builder;
        if (this.elseNode != null)
        {
            builder = new StringBuilder();
            builder.AppendLine(string.Format(Messages.cqf(-594373199), this.condition.ToSql(context)).EnUnaLinea());
            // Leading semicolons are trimmed from each branch's SQL before it is embedded.
            builder.AppendLine(this.thenNode.ToSql(context).TrimStart(';').Tabulado());
            builder.AppendLine(Messages.cqf(-594373214));
            builder.AppendLine(this.elseNode.ToSql(context).TrimStart(';').Tabulado());
            return builder.ToString();
        }

        return string.Format(Messages.cqf(-594373159), this.condition.ToSql(context), this.thenNode.ToSql(context).TrimStart(';'));
    }

    internal override IEnumerable<ScriptNode> GetChildNodes()
    {
        // The array always has three slots, and elseNode may be null here.
        return this.TrimNodesList(new object[3] { this.condition, this.thenNode, this.elseNode });
    }
}
